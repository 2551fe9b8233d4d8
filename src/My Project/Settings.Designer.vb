Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property


        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("localhost")>  _
        Public Property servidor() As Global.System.String
            Get
                Return CType(Me("servidor"),Global.System.String)
            End Get
            Set
                Me("servidor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3306")>  _
        Public Property porta() As Global.System.String
            Get
                Return CType(Me("porta"),Global.System.String)
            End Get
            Set
                Me("porta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("milero")>  _
        Public Property usuariobanco() As Global.System.String
            Get
                Return CType(Me("usuariobanco"),Global.System.String)
            End Get
            Set
                Me("usuariobanco") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("milero")>  _
        Public Property senhabanco() As Global.System.String
            Get
                Return CType(Me("senhabanco"),Global.System.String)
            End Get
            Set
                Me("senhabanco") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property sgbd() As Global.System.Int32
            Get
                Return CType(Me("sgbd"),Global.System.Int32)
            End Get
            Set
                Me("sgbd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property impcupom() As Global.System.String
            Get
                Return CType(Me("impcupom"),Global.System.String)
            End Get
            Set
                Me("impcupom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Nomecompimpcupom() As Global.System.String
            Get
                Return CType(Me("Nomecompimpcupom"),Global.System.String)
            End Get
            Set
                Me("Nomecompimpcupom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property impdiretopdv() As Global.System.Boolean
            Get
                Return CType(Me("impdiretopdv"),Global.System.Boolean)
            End Get
            Set
                Me("impdiretopdv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property impdiretoOs() As Global.System.Boolean
            Get
                Return CType(Me("impdiretoOs"),Global.System.Boolean)
            End Get
            Set
                Me("impdiretoOs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property localSalvarBackup() As Global.System.String
            Get
                Return CType(Me("localSalvarBackup"),Global.System.String)
            End Get
            Set
                Me("localSalvarBackup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property localProgBackup() As Global.System.String
            Get
                Return CType(Me("localProgBackup"),Global.System.String)
            End Get
            Set
                Me("localProgBackup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property usuariologin() As Global.System.String
            Get
                Return CType(Me("usuariologin"),Global.System.String)
            End Get
            Set
                Me("usuariologin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property prazopesquisaos() As Global.System.String
            Get
                Return CType(Me("prazopesquisaos"),Global.System.String)
            End Get
            Set
                Me("prazopesquisaos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property qtdregpgpessoas() As Global.System.Int32
            Get
                Return CType(Me("qtdregpgpessoas"),Global.System.Int32)
            End Get
            Set
                Me("qtdregpgpessoas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property qtdregpgos() As Global.System.Int32
            Get
                Return CType(Me("qtdregpgos"),Global.System.Int32)
            End Get
            Set
                Me("qtdregpgos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cmd1() As Global.System.String
            Get
                Return CType(Me("cmd1"),Global.System.String)
            End Get
            Set
                Me("cmd1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cmd2() As Global.System.String
            Get
                Return CType(Me("cmd2"),Global.System.String)
            End Get
            Set
                Me("cmd2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cmd3() As Global.System.String
            Get
                Return CType(Me("cmd3"),Global.System.String)
            End Get
            Set
                Me("cmd3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cmd4() As Global.System.String
            Get
                Return CType(Me("cmd4"),Global.System.String)
            End Get
            Set
                Me("cmd4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cmd5() As Global.System.String
            Get
                Return CType(Me("cmd5"),Global.System.String)
            End Get
            Set
                Me("cmd5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cmd6() As Global.System.String
            Get
                Return CType(Me("cmd6"),Global.System.String)
            End Get
            Set
                Me("cmd6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property TempoEntreMsgManual() As Global.System.String
            Get
                Return CType(Me("TempoEntreMsgManual"),Global.System.String)
            End Get
            Set
                Me("TempoEntreMsgManual") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property TempoEntreMsgAuto() As Global.System.String
            Get
                Return CType(Me("TempoEntreMsgAuto"),Global.System.String)
            End Get
            Set
                Me("TempoEntreMsgAuto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property mostrarLogo1() As Global.System.Boolean
            Get
                Return CType(Me("mostrarLogo1"),Global.System.Boolean)
            End Get
            Set
                Me("mostrarLogo1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property mostrarBarraStatus() As Global.System.Boolean
            Get
                Return CType(Me("mostrarBarraStatus"),Global.System.Boolean)
            End Get
            Set
                Me("mostrarBarraStatus") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property mostrarBarraFerramentas() As Global.System.Boolean
            Get
                Return CType(Me("mostrarBarraFerramentas"),Global.System.Boolean)
            End Get
            Set
                Me("mostrarBarraFerramentas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BarraFerramentasTopo() As Global.System.Boolean
            Get
                Return CType(Me("BarraFerramentasTopo"),Global.System.Boolean)
            End Get
            Set
                Me("BarraFerramentasTopo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BarraFerramentasEsquerda() As Global.System.Boolean
            Get
                Return CType(Me("BarraFerramentasEsquerda"),Global.System.Boolean)
            End Get
            Set
                Me("BarraFerramentasEsquerda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BarraFerramentasDireita() As Global.System.Boolean
            Get
                Return CType(Me("BarraFerramentasDireita"),Global.System.Boolean)
            End Get
            Set
                Me("BarraFerramentasDireita") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NaturezaJuridicaPadrao() As Global.System.Int32
            Get
                Return CType(Me("NaturezaJuridicaPadrao"),Global.System.Int32)
            End Get
            Set
                Me("NaturezaJuridicaPadrao") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")>  _
        Public Property Datachk() As Global.System.DateTime
            Get
                Return CType(Me("Datachk"),Global.System.DateTime)
            End Get
            Set
                Me("Datachk") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Control")>  _
        Public Property vcorfundoform() As Global.System.Drawing.Color
            Get
                Return CType(Me("vcorfundoform"),Global.System.Drawing.Color)
            End Get
            Set
                Me("vcorfundoform") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property corOrcNaoRealizado() As Global.System.Drawing.Color
            Get
                Return CType(Me("corOrcNaoRealizado"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corOrcNaoRealizado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightYellow")>  _
        Public Property corOrcIniciado() As Global.System.Drawing.Color
            Get
                Return CType(Me("corOrcIniciado"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corOrcIniciado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Khaki")>  _
        Public Property corOrcAguardaAprovacao() As Global.System.Drawing.Color
            Get
                Return CType(Me("corOrcAguardaAprovacao"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corOrcAguardaAprovacao") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightCoral")>  _
        Public Property corNaoAprovado() As Global.System.Drawing.Color
            Get
                Return CType(Me("corNaoAprovado"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corNaoAprovado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSkyBlue")>  _
        Public Property corEmAndamento() As Global.System.Drawing.Color
            Get
                Return CType(Me("corEmAndamento"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corEmAndamento") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightGreen")>  _
        Public Property corConcluido() As Global.System.Drawing.Color
            Get
                Return CType(Me("corConcluido"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corConcluido") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property corEntregue() As Global.System.Drawing.Color
            Get
                Return CType(Me("corEntregue"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corEntregue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PaleGreen")>  _
        Public Property corAguardandoEntrega() As Global.System.Drawing.Color
            Get
                Return CType(Me("corAguardandoEntrega"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corAguardandoEntrega") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aquamarine")>  _
        Public Property corAguardandoRetirada() As Global.System.Drawing.Color
            Get
                Return CType(Me("corAguardandoRetirada"),Global.System.Drawing.Color)
            End Get
            Set
                Me("corAguardandoRetirada") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8095/")>  _
        Public Property urlTesteInternet() As Global.System.String
            Get
                Return CType(Me("urlTesteInternet"),Global.System.String)
            End Get
            Set
                Me("urlTesteInternet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8095/sms/")>  _
        Public Property urlServicoSMS() As Global.System.String
            Get
                Return CType(Me("urlServicoSMS"),Global.System.String)
            End Get
            Set
                Me("urlServicoSMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8095/cep/@cep/xml/")>  _
        Public Property urlServicoCep() As Global.System.String
            Get
                Return CType(Me("urlServicoCep"),Global.System.String)
            End Get
            Set
                Me("urlServicoCep") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8095/web_cep.php?cep=@cep&formato=xml")>  _
        Public Property urlServicoCepMapa() As Global.System.String
            Get
                Return CType(Me("urlServicoCepMapa"),Global.System.String)
            End Get
            Set
                Me("urlServicoCepMapa") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8095/loja/")>  _
        Public Property urlLoja() As Global.System.String
            Get
                Return CType(Me("urlLoja"),Global.System.String)
            End Get
            Set
                Me("urlLoja") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.MileRo.My.MySettings
            Get
                Return Global.MileRo.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
