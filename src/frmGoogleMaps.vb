' Shows an address on a Google Maps page inside the form's embedded browser, building the query
' URL from the street, city, state and CEP fields. On load, the owner form decides where those
' fields come from: a client code read from the owning form is looked up, and otherwise the
' default city and state are used. Each map button first runs VerificaNavegador, which writes the
' browser emulation level to the current user's registry, and only then navigates. Showing a map
' enables printing and the route button. Leaving the CEP field while the street is empty asks a
' web service, set in the settings, for the address and stores it as a CEP record.
Imports System.Text
Imports System.ComponentModel
Imports System.Xml
Imports Microsoft.Win32

Public Class frmGoogleMaps

    Private Sub frmGoogleMaps_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ConfigForm(Me)
        MontaUf(txtEstado)

        splitContainer1.BackColor = vCorFundoFormulario
        splitContainer1.Panel1.BackColor = vCorFundoFormulario
        Button1.BackColor = vCorFundoFormulario
        splitContainer1.Panel1.ForeColor = vCorFontes

        ' The form must be shown with an owner, because Owner.Name is read directly. The owner is
        ' matched by its Name, and the client code is read from that form's default instance.
        If Owner.Name = "frmChamados" Then
            buscadadoscliente(frmChamados.txtcodcliente.Text)
        ElseIf Owner.Name = "frmOrdemServico" Then
            buscadadoscliente(frmOrdemServico.lblCodCliente.Text)
        ElseIf Owner.Name = "FrmClientes" Then
            buscadadoscliente(FrmClientes.txtCodCliente.Text)
        Else
            lblCliente.Text = ""
            txtRua.Text = ""
            txtCidade.Text = vCidade
            txtEstado.Text = vUf
            txtCep.Text = ""
        End If

        ' The map opens by itself only when a street is filled at this point. Otherwise the
        ' browser stays blank until a button is pressed.
        If txtRua.Text <> "" Then
            btnMapaEndereco_Click(sender, e)
        End If

    End Sub

    Private Sub buscadadoscliente(pCodCliente As String)

        ' A non-numeric code, including an empty text box, returns at once and leaves every field
        ' as it was.
        If Not IsNumeric(pCodCliente) Then
            Exit Sub
        End If

        Dim cliente As New clnclientes
        cliente.procurar("codcliente", "=", pCodCliente)

        ' The fields are filled only when exactly one client matches. Zero or several matches
        ' leave them unchanged.
        If cliente.NumRegistros() = 1 Then
            lblCliente.Text = cliente.nomerazao
            txtRua.Text = cliente.logradouroc
            ' The number follows the trimmed street. For example, street "Rua A " and number "12"
            ' give "Rua A, 12". A DBNull or empty number leaves the street alone.
            If Not IsDBNull(cliente.numeroc) Then
                If cliente.numeroc <> "" Then
                    txtRua.Text = txtRua.Text.Trim & ", " & cliente.numeroc
                End If
            End If
            ' The state first: choosing it refills the city list, which under Mono also empties the city.
            txtEstado.Text = cliente.ufc
            txtCidade.Text = cliente.cidadec
            txtCep.Text = cliente.cepc

        End If

        cliente = Nothing

    End Sub

    Private Sub btnMapaEndereco_Click(sender As System.Object, e As System.EventArgs) Handles btnMapaEndereco.Click

        ' The emulation value is written before each navigation. If writing it fails, no map is
        ' requested at all.
        If VerificaNavegador() Then

            Try
                'Abre a pagina no browser 
                webb1.Navigate(urlEndereco())

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString(), "Não foi possível obter o Mapa")
            End Try

            ' These lines sit outside the Try, so print and route are enabled even when Navigate
            ' throws.
            btnImprimir.Enabled = True
            btnRota.Enabled = True

        Else
            MessageBox.Show("O Naveador usado é Incompatível", "Aviso")
        End If

    End Sub

    ''' <summary>The map address of the fields on screen (street, city, state, CEP).</summary>
    Friend Function urlEndereco() As String
        Dim rua As String = String.Empty
        Dim cidade As String = String.Empty
        Dim estado As String = String.Empty
        Dim cep As String = String.Empty

        Dim adrss As New StringBuilder

        adrss.Append("https://maps.google.com/maps?q=")

        ' Only spaces are replaced with "+", and other characters go into the query as typed. Each
        ' empty field is skipped with its separator. For example, "Rua A, 12", "Sao Paulo", "SP"
        ' and "01000-000" give q=Rua+A,+12,+Sao+Paulo,+SP,+01000-000.
        If txtRua.Text <> System.String.Empty Then
            rua = txtRua.Text.Replace(" ", "+")
            adrss.Append(rua & ",+")
        End If

        If txtCidade.Text <> System.String.Empty Then
            cidade = txtCidade.Text.Replace(" ", "+")
            adrss.Append(cidade & ",+")
        End If

        If txtEstado.Text <> System.String.Empty Then
            estado = txtEstado.Text.Replace(" ", "+")
            adrss.Append(estado & ",+")
        End If

        If txtCep.Text <> System.String.Empty Then
            ' The CEP is appended last with no separator and without space replacement.
            cep = txtCep.Text.ToString
            adrss.Append(cep)
        End If
        Return adrss.ToString()
    End Function

    Private Function VerificaNavegador() As Boolean
        Try
            Dim version As Integer
            Dim webBrowserValue As Integer

            ' The form's own browser answers: under Mono a second WebBrowser made and disposed here
            ' leaves webb1 unable to navigate while the form loads.
            version = webb1.Version.Major

            ' The control's major version picks the value to write. For example, 11 or later
            ' writes 11001, 9 writes 9999, and anything below 8 writes 7000.
            If version >= 11 Then
                webBrowserValue = 11001
            ElseIf version = 10 Then
                webBrowserValue = 10001
            ElseIf version = 9 Then
                webBrowserValue = 9999
            ElseIf version = 8 Then
                webBrowserValue = 8888
            Else
                webBrowserValue = 7000
            End If

            Dim reg As Microsoft.Win32.RegistryKey

            ' The value is named after this process's executable under the current user hive, so
            ' no machine-wide key is touched. CreateSubKey also opens the key when it already
            ' exists.
            reg = Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION")
            reg.SetValue(System.Diagnostics.Process.GetCurrentProcess.ProcessName & ".exe", webBrowserValue,
             Microsoft.Win32.RegistryValueKind.DWord)
            reg.Close()

            Return True

        Catch ex As Exception
            ' Any failure makes both map buttons show the incompatible-browser message.
            Return False
        End Try

    End Function

    Private Sub btnMapaCoordenadas_Click(sender As System.Object, e As System.EventArgs) Handles btnMapaCoordenadas.Click

        If VerificaNavegador() Then

            ' The method goes on after this message, so navigation still happens with whichever
            ' coordinate was given.
            If txtLatitude.Text = System.String.Empty Or txtLongitude.Text = System.String.Empty Then
                MessageBox.Show("Forneça os valores para a latitude e a longitude.", "Dados inválidos")
            End If

            Try

                Dim latitude As String = String.Empty
                Dim longitude As String = String.Empty

                Dim adrss As New StringBuilder

                adrss.Append("https://maps.google.com/maps?q=")

                If txtLatitude.Text <> System.String.Empty Then
                    latitude = txtLatitude.Text
                    ' The two values are joined by an encoded comma and used as typed. For
                    ' example, -23.5 and -46.6 give q=-23.5%2C-46.6.
                    adrss.Append(latitude & "%2C")
                End If

                If txtLongitude.Text <> System.String.Empty Then
                    longitude = txtLongitude.Text
                    adrss.Append(longitude)
                End If


                'Abre a pagina no browser 
                webb1.Navigate(adrss.ToString())

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString(), "Error")
            End Try

            btnImprimir.Enabled = True
            btnRota.Enabled = True

        Else
            MessageBox.Show("O Navegador usado é Incompatível", "Aviso")
        End If
    End Sub

    Private Sub txtCep_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles txtCep.MaskInputRejected

    End Sub

    Private Sub txtCep_LostFocus(sender As Object, e As EventArgs) Handles txtCep.LostFocus

        ' The lookup runs only for a non-blank CEP with an empty street, so an address already on
        ' screen, such as one loaded from a client, is not overwritten.
        If txtCep.Text.Trim <> "" Then

            Me.Cursor = Cursors.WaitCursor

            If txtRua.Text = "" Then

                If My.Computer.Network.IsAvailable Then
                    Try
                        Dim ds As New DataSet
                        ' The settings URL holds the placeholder @cep, which is replaced by the
                        ' CEP text.
                        Dim url As String = My.Settings.urlServicoCepMapa.Replace("@cep", txtCep.Text)
                        Dim settings As New XmlReaderSettings
                        ' With Prohibit, the reader throws on a DOCTYPE in the reply, and the
                        ' empty Catch below then ends the lookup.
                        settings.DtdProcessing = DtdProcessing.Prohibit
                        Using reader As XmlReader = XmlReader.Create(url, settings)
                            ds.ReadXml(reader)
                        End Using

                        ' The reply must give a first table whose first row has tipo_logradouro,
                        ' logradouro, uf, cidade and bairro. A missing table, row or column
                        ' throws, and fields set before that point keep their new values.
                        txtRua.Text = ds.Tables(0).Rows(0)("tipo_logradouro").ToString & " " & ds.Tables(0).Rows(0)("logradouro").ToString
                        ' The state is set before the city for the same reason given in
                        ' buscadadoscliente.
                        txtEstado.Text = ds.Tables(0).Rows(0)("uf").ToString
                        txtCidade.Text = ds.Tables(0).Rows(0)("cidade").ToString

                        If txtCidade.Text <> "" Then
                            Dim municipio As New clnmunicipio
                            ' The municipality code label is set only when the city name and state
                            ' match exactly one municipality.
                            municipio.buscarMunicipio("descricao", txtCidade.Text, ds.Tables(0).Rows(0)("uf").ToString)
                            If municipio.NumRegistros = 1 Then
                                lblcodibge.Text = municipio.codmunibge
                            End If
                        End If


                        ' Each lookup that yields a street writes its data through clncep.gravar.
                        If txtRua.Text <> "" Then
                            Dim cep As New clncep
                            cep.cep = txtCep.Text
                            cep.uf = ds.Tables(0).Rows(0)("uf").ToString
                            cep.municipio = ds.Tables(0).Rows(0)("cidade").ToString
                            cep.bairrosetor = ds.Tables(0).Rows(0)("bairro").ToString
                            cep.tipologra = ds.Tables(0).Rows(0)("tipo_logradouro").ToString
                            cep.descricao = ds.Tables(0).Rows(0)("logradouro").ToString
                            cep.gravar()
                        End If



                    Catch ex As Exception
                    End Try

                End If

            End If

            ' The cursor is restored after the Try, so it returns to normal whether the lookup
            ' succeeded, failed or was skipped for a missing network.
            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click
        webb1.ShowPrintPreviewDialog()
        webb1.Document.Title = String.Format("{0} ,{1} ,{1}", lblCliente.Text & " " & txtRua.Text.Trim, txtCidade.Text.Trim)
    End Sub

    Private Sub buscaRota()
        Dim adrss As New StringBuilder

        Dim rua As String = String.Empty
        Dim cidade As String = String.Empty
        Dim estado As String = String.Empty
        Dim cep As String = String.Empty

        ' Builds a directions URL of the form dir/origin/destination. For example, parameters
        ' "SP", vCidade "Campinas" and CEP "13000-000", with "Rua A", "Sao Paulo", "01000-000" and
        ' "SP" on screen, give dir/SP,+Campinas,+13000-000/Rua+A,+Sao+Paulo,+01000-000,+SP,+.
        adrss.Append("https://www.google.com/maps/dir/")


        Dim parametro As New clnParametros
        ' The origin's state and CEP come from the parameter record with id 1, and its city comes
        ' from vCidade.
        parametro.Buscar("idparametro", 1)

        If parametro.uf <> "" Then
            estado = parametro.uf.ToString.Replace(" ", "+")
            adrss.Append(estado & ",+")
        End If

        If vCidade <> "" Then
            cidade = vCidade.ToString.Replace(" ", "+")
            adrss.Append(cidade & ",+")
        End If

        If parametro.cep <> "" Then
            cep = parametro.cep.ToString.Replace(" ", "+")
            adrss.Append(cep)
        End If

        adrss.Append("/")

        rua = String.Empty
        cidade = String.Empty
        estado = String.Empty
        cep = String.Empty

        ' The destination appends the CEP before the state, unlike urlEndereco.
        If txtRua.Text <> "" Then
            rua = txtRua.Text.Replace(" ", "+")
            adrss.Append(rua & ",+")
        End If

        If txtCidade.Text <> "" Then
            cidade = txtCidade.Text.Replace(" ", "+")
            adrss.Append(cidade & ",+")
        End If


        If txtCep.Text <> "" Then
            cep = txtCep.Text.Replace(" ", "+")
            adrss.Append(cep & ",+")
        End If

        If txtEstado.Text <> "" Then
            estado = txtEstado.Text.Replace(" ", "+")
            adrss.Append(estado & ",+")
        End If

        ' The map buttons enable btnRota after writing the emulation value, and this path does not
        ' write it itself.
        webb1.Navigate(adrss.ToString())
    End Sub

    Private Sub btnRota_Click(sender As System.Object, e As System.EventArgs) Handles btnRota.Click
        Call buscaRota()
    End Sub

    Private Sub txtEstado_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtEstado.SelectedIndexChanged

        ' Only a two-character text loads the state label and refills the city combo from
        ' tbmunicipio rows whose siglauf matches. Single quotes are doubled so the value stays one
        ' SQL literal. For example, "sp" becomes 'SP'.
        If Len(Trim(txtEstado.Text)) = 2 Then
            MontaUfLbl(txtEstado.Text, lblEstadoC)
            EncheComboCondicao(txtCidade, "tbmunicipio", "descricao", 1, 2, "siglauf", "=", "'" & txtEstado.Text.Trim.ToUpper().Replace("'", "''") & "'")
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub frmGoogleMaps_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Print and route are disabled again, so if this same instance is shown again they stay
        ' off until a map is displayed.
        btnRota.Enabled = False
        btnImprimir.Enabled = False
    End Sub

    Private Sub frmGoogleMaps_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub
End Class
