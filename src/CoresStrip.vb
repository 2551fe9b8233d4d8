' Supplies menu colours to the Windows Forms professional renderer by overriding selected members
' of its colour table. Some overrides return fixed named colours, and others return the values of
' vCorFundoFormulario, vCorDestaqueCampo and vcorFundoFormPesq as they stand when the property is
' read. Members that are not overridden keep the base table's colours.
Imports System.Windows.Forms

Public Class CoresStrip
    Inherits ProfessionalColorTable

    ''' <summary>
    ''' The menu bar gradient runs from WhiteSmoke to vCorFundoFormulario.
    ''' </summary>
    Public Overrides ReadOnly Property MenuStripGradientBegin() As System.Drawing.Color
        Get
            Return Drawing.Color.WhiteSmoke
        End Get
    End Property

    Public Overrides ReadOnly Property MenuStripGradientEnd() As System.Drawing.Color
        Get
            Return vCorFundoFormulario
        End Get
    End Property

    Public Overrides ReadOnly Property MenuBorder() As System.Drawing.Color
        Get
            Return Drawing.Color.Black
        End Get
    End Property

    ''' <summary>
    ''' Selected items use vCorDestaqueCampo for both fill and border, so the highlight shows as one
    ''' solid block.
    ''' </summary>
    Public Overrides ReadOnly Property MenuItemSelected() As System.Drawing.Color
        Get
            Return vCorDestaqueCampo
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemBorder() As System.Drawing.Color
        Get
            Return vCorDestaqueCampo
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemPressedGradientBegin() As System.Drawing.Color
        Get
            Return Drawing.Color.White
        End Get
    End Property

    ''' <summary>
    ''' Pressed items shade from White through NavajoWhite to Khaki.
    ''' </summary>
    Public Overrides ReadOnly Property MenuItemPressedGradientMiddle() As System.Drawing.Color
        Get
            Return Drawing.Color.NavajoWhite
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemPressedGradientEnd() As System.Drawing.Color
        Get
            Return Drawing.Color.Khaki
        End Get
    End Property

    ''' <summary>
    ''' The image margin fades from vcorFundoFormPesq through vCorFundoFormulario to WhiteSmoke.
    ''' </summary>
    Public Overrides ReadOnly Property ImageMarginGradientBegin As Color
        Get
            Return vcorFundoFormPesq
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginGradientMiddle() As System.Drawing.Color
        Get
            Return vCorFundoFormulario
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginGradientEnd() As System.Drawing.Color
        Get
            Return Drawing.Color.WhiteSmoke
        End Get
    End Property
End Class
