Imports MileRo.clsTools

Partial Public Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

#Region "Valors per defecte"

    Private m_ChildFormNumber As Integer = 0
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on explicit disposal; components stays Nothing when the designer created no
        ' components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs, so the base form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
