Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb.OleDbDataAdapter
Imports System.Data.OleDb
Imports System.Data
Imports MileRo.modMileRo

''' <summary>
''' Form that reads the first worksheet of an Excel file and writes its rows into one of four
''' destinations chosen in cbotipo: models with their manufacturers, equipment types linked to
''' manufacturers, clients with an optional contact, or products with their unit, manufacturer,
''' model, group, subgroup and department. Button1_Click picks the file and prepares the connection
''' fields, cbotipo_SelectedIndexChanged shows the required column names, and cmdOK_Click runs the
''' import.
''' </summary>
Public Class frmImporta

    ''' <summary>
    ''' Extended Properties text for the connection string. It is set by Button1_Click when a file
    ''' is accepted and appended by cmdOK_Click, so an import before any file is chosen builds the
    ''' connection without it.
    ''' </summary>
    Dim strversao As String
    Dim arq64Bits As Boolean = Environment.Is64BitOperatingSystem

    ''' <summary>
    ''' Built in two steps: Button1_Click resets it to the provider prefix, then cmdOK_Click may put
    ''' "OLEDB;" in front and appends the data source and extended properties. The first two
    ''' destinations open their connection with this value; clients and products open theirs with a
    ''' locally built string instead.
    ''' </summary>
    Dim vConexao As String          'variável para conexão
    ''' <summary>
    ''' Extension of the chosen file with its leading dot, exactly as FileInfo reports it (for
    ''' example ".xls" or ".XLSX"). cmdOK_Click compares it in upper case to decide on the "OLEDB;"
    ''' prefix.
    ''' </summary>
    Dim extensao As String

    ''' <summary>
    ''' Lets the user pick the spreadsheet. On success it fills txtNomeArquivo, extensao, strversao
    ''' and vConexao, which cmdOK_Click then reads; on cancel or a rejected extension it returns
    ''' with the path box left empty.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim arquivo As String = ""
        Dim FiltroExcel2003 As String

        ' Clearing the path first means a cancelled dialog or a rejected file leaves
        ' txtNomeArquivo empty instead of showing the previous file.
        txtNomeArquivo.Text = arquivo

        Try
            Dim OFD As New OpenFileDialog
            FiltroExcel2003 = "Excel 2003/97(*.xls)|*.xls"
            ' The provider prefix is reset here, before the dialog opens, so each press starts
            ' vConexao again from the prefix even when the dialog is then cancelled.
            vConexao = "Provider=Microsoft.Jet.OLEDB.4.0;"

            OFD.Filter = FiltroExcel2003 'Colocamos o filtro
            Dim testeFiltro As String = OFD.Filter

            OFD.Title = "Selecione o arquivo Excel com os dados da tabela"

            If OFD.ShowDialog() = DialogResult.OK Then
                Dim nfo As New System.IO.FileInfo(OFD.FileName)
                ' Both checks must fail to reject the file, so .xls and .xlsx are accepted and
                ' case is ignored: "Dados.XlSx" passes, while "dados.csv" shows the alert and
                ' leaves without setting any field.
                If String.Compare(nfo.Extension, ".XLS", True) <> 0 And String.Compare(nfo.Extension, ".XLSX", True) <> 0 Then
                    MessageBox.Show("Esse tipo de arquivo não é suportado." & Chr(13) & "Por favor tente novamente.", "Alerta")
                    Exit Sub
                End If
                arquivo = OFD.FileName
                txtNomeArquivo.Text = arquivo
                ' Kept for cmdOK_Click, which adds the "OLEDB;" prefix only when chk2003 is ticked
                ' and this value is ".XLS" in upper case.
                extensao = nfo.Extension
                strversao = "Excel 8.0;HDR=Yes;IMEX=1"
                ' This assignment replaces the one above, so the extended properties that reach
                ' the connection are "Excel 8.0" followed by the services setting.
                strversao = "Excel 8.0" & "; OLE DB Services= -1;"
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' Any failure while building or showing the dialog is reported as its plain message;
            ' the fields keep whatever values were set before the exception.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the destination and file, asks for confirmation, then opens the first worksheet,
    ''' fills a DataSet and walks its rows, finding or creating each related record before writing
    ''' the main one. Every branch updates lblQtd with the row count and lblAtual with a running
    ''' counter. Any exception ends the chosen branch and shows a message, after which the cursor is
    ''' restored and the closing message is shown all the same.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' These holders are reused across branches: AuxPessoa carries the equipment type code, the
        ' client code or the product code depending on the destination, so each branch resets it
        ' at the start of every row.
        Dim AuxFabricante As Integer
        Dim AuxMarcaModelo As Integer
        Dim Auxund As Integer
        Dim AuxPessoa As Integer
        Dim AuxGensub As Integer

        ' An empty combo text means no destination was picked; focus is moved back to the combo so
        ' the user can choose one.
        If cbotipo.Text = "" Then
            MsgBox("Selecione um destino antes de confirmar", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            cbotipo.Focus()
            Exit Sub
        End If

        ' Answering No falls to the Exit Sub at the end, before the cursor or progress bar have
        ' been changed.
        If MsgBox("Confirma a importação dos dados da tabela acima?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
            ' Only the brand and model destination checks that the file exists here; for the other
            ' destinations a missing or empty path surfaces as an exception from Open, caught in
            ' that branch.
            If cbotipo.SelectedIndex = 0 Then
                If Not IO.File.Exists(txtNomeArquivo.Text) Then
                    MsgBox("O arquivo selecionado não foi localizado", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
            End If

            ' AndAlso keeps extensao from being read unless the check box is ticked.
            If chk2003.Checked AndAlso extensao.ToUpper = ".XLS" Then
                vConexao = "OLEDB;" & vConexao
            End If

            ' The wait cursor set here is put back only after the Select ends, which is also
            ' reached when a branch leaves through Exit Select.
            Me.Cursor = Cursors.WaitCursor
            Me.ProgressBar1.Visible = True

            ' The branches follow the order of cbotipo: 0 models, 1 equipment types, 2 clients, 3
            ' products.
            Select Case cbotipo.SelectedIndex
                Case 0 'Marca_Modelo
                    Me.ProgressBar1.Refresh()
                    Me.Refresh()
                    ' With Minimum at 1 and Step at 1, each PerformStep in the row loop moves the
                    ' bar forward by one row.
                    ProgressBar1.Minimum = 1
                    ProgressBar1.Step = 1
                    Try
                        Dim cnxStr = "Provider=Microsoft.Jet.OleDb.4.0;" & _
                        "data source=" & txtNomeArquivo.Text & _
                        ";Extended Properties=" & strversao + "; OLE DB Services= -1;"
                        ' The data source and extended properties are appended to the prefix set
                        ' when the file was chosen, and this branch opens its connection with the
                        ' result; the cnxStr built above is not used here.
                        vConexao &= "data source=" & txtNomeArquivo.Text & ";Extended Properties=" & strversao & ""
                        Dim objCon As OleDbConnection = New OleDbConnection(vConexao)
                        Dim strNomePlanilha As String
                        Dim dtsSchema As New DataTable
                        ' The fourth restriction filters on TABLE_TYPE, so only entries of type
                        ' TABLE come back from the schema call.
                        Dim restrictions() As Object = New Object() {Nothing, Nothing, Nothing, "TABLE"}
                        objCon.Open()
                        dtsSchema = objCon.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, restrictions)
                        ' The first entry in the schema list is taken as the sheet to read; a
                        ' workbook with no entries makes Rows(0) throw, which lands in the Catch
                        ' below.
                        strNomePlanilha = dtsSchema.Rows(0)("TABLE_NAME").ToString
                        ' The sheet name is wrapped in brackets so names with spaces or a trailing
                        ' "$" can be used directly in the SELECT.
                        Dim objDa As OleDbDataAdapter = New OleDbDataAdapter("select * from [" & strNomePlanilha & "]", objCon)
                        Dim objDs As DataSet = New DataSet
                        Dim i, iCont As Integer
                        Dim iCont2 As Integer = 0
                        ' Columns are then read by name (Modelo, Marca), so the header row must
                        ' carry exactly these names, as the layout label tells the user; a missing
                        ' column throws on the first row and stops the whole import.
                        objDa.Fill(objDs)
                        iCont = objDs.Tables(0).Rows.Count
                        ' lblQtd shows the total number of rows read, while lblAtual below counts
                        ' only what this branch actually creates.
                        lblQtd.Text = iCont
                        lblQtd.Refresh()
                        ' For example 120 rows give a bar range of 1 to 119; the bar is only a
                        ' visual guide and the loop itself runs over all 120 rows.
                        ProgressBar1.Maximum = iCont - 1
                        For i = 0 To (objDs.Tables(0).Rows.Count - 1)
                            Dim marca As New clnmarcamodelo
                            Dim CodRegistro As Integer = 0
                            AuxFabricante = 0
                            ' Rows with an empty Modelo are skipped entirely, although they still
                            ' advance the progress bar.
                            If IsDBNull(objDs.Tables(0).Rows(i)("Modelo")) = False Then
                                ' Only models whose description is not found are written, so
                                ' running the same file twice adds nothing new.
                                marca.buscarModelo("descricao", objDs.Tables(0).Rows(i)("Modelo"))
                                If marca.numregistros = 0 Then
                                    ' A model without a brand is saved with no manufacturer.
                                    If IsDBNull(objDs.Tables(0).Rows(i)("Marca")) = False Then
                                        Dim fabricante As New clnfabricante()
                                        ' A manufacturer is looked up by exact name; when it is
                                        ' missing it is created on the spot so the new model can
                                        ' point to it.
                                        fabricante.buscarPorCampo("nomefabricante", objDs.Tables(0).Rows(i)("Marca"))
                                        If fabricante.numregistros > 0 Then
                                            AuxFabricante = fabricante.codfabricante
                                        Else
                                            ' Single quotes are removed and the name cut to 50
                                            ' characters before saving.
                                            fabricante.nomefabricante = Microsoft.VisualBasic.Mid(Replace(objDs.Tables(0).Rows(i)("Marca"), "'", ""), 1, 50)
                                            fabricante.arquivoimagem = ""
                                            fabricante.imagempadrao = ""
                                            fabricante.gravar()
                                            ' The new manufacturer's code is taken as buscarcod
                                            ' minus one right after gravar, so these two calls
                                            ' must stay in this order with no other write in
                                            ' between.
                                            AuxFabricante = fabricante.buscarcod - 1
                                            ' In this branch lblAtual counts manufacturers
                                            ' created, not models written.
                                            iCont2 = iCont2 + 1
                                        End If
                                        fabricante = Nothing
                                    End If
                                    ' When Marca is empty AuxFabricante stays 0, which is the
                                    ' value stored for a model saved with no manufacturer.
                                    marca.codfabricante = AuxFabricante
                                    ' The model description is cut to 50 characters; unlike the
                                    ' manufacturer name, its quotes are not removed.
                                    marca.descricao = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("Modelo"), 1, 50)
                                    marca.gravar()
                                End If
                            End If
                            marca = Nothing
                            ' The step happens for every row, including skipped rows and models
                            ' that already existed.
                            Me.ProgressBar1.PerformStep()
                            lblAtual.Text = iCont2

                            lblAtual.Refresh()
                        Next
                        ' The connection and data objects are released only when the whole loop
                        ' completes.
                        objCon.Close()
                        objCon.Dispose()
                        objDs.Dispose()
                        objDa.Dispose()
                    Catch ex As Exception
                        ' The exception text is compared verbatim with the provider-not-registered
                        ' message, so only that exact wording gets the extra download guidance;
                        ' any other error shows just its message.
                        If ex.Message = "O provedor 'Microsoft.ACE.OLEDB.12.0' não está registrado na máquina local." Then
                            MsgBox("Erro: " + ex.Message + Chr(13) + "Baixe o Microsoft Access database engine do site da Microsoft e atualize sua máquina:" & Chr(13) & "http://www.microsoft.com/downloads/details.aspx?FamilyID=C06B8369-60DD-4B64-A44B-84B371EDE16D&displaylang=en", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        Else
                            MsgBox("Erro: " + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        End If
                        ' Exit Select skips hiding the bar in this branch, but execution continues
                        ' after End Select, which restores the cursor, hides the bar and shows the
                        ' closing message.
                        Exit Select
                    End Try
                    Me.ProgressBar1.Visible = False
                ' Equipment types: each row with a Marca resolves or creates the manufacturer,
                ' resolves or creates the type by description, and then links the two when that
                ' pair is not yet linked.
                Case 1  'Tipos de Equipamentos
                    Me.ProgressBar1.Refresh()
                    Me.Refresh()
                    ProgressBar1.Minimum = 1
                    ProgressBar1.Step = 1
                    Try
                        Dim cnxStr = "Provider=Microsoft.Jet.OleDb.4.0;" & _
                        "data source=" & txtNomeArquivo.Text & _
                        ";Extended Properties=" & strversao + "; OLE DB Services= -1;"
                        ' As in the first branch, the connection uses vConexao with the data
                        ' source appended; the local cnxStr is not opened.
                        vConexao &= "data source=" & txtNomeArquivo.Text & ";Extended Properties=" & strversao & ""
                        Dim objCon As OleDbConnection = New OleDbConnection(vConexao)
                        Dim strNomePlanilha As String
                        Dim dtsSchema As New DataTable
                        Dim restrictions() As Object = New Object() {Nothing, Nothing, Nothing, "TABLE"}
                        objCon.Open()
                        dtsSchema = objCon.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, restrictions)
                        strNomePlanilha = dtsSchema.Rows(0)("TABLE_NAME").ToString
                        Dim objDa As OleDbDataAdapter = New OleDbDataAdapter("select * from [" & strNomePlanilha & "]", objCon)
                        Dim objDs As DataSet = New DataSet
                        Dim i, iCont As Integer
                        Dim iCont2 As Integer = 0
                        objDa.Fill(objDs)
                        iCont = objDs.Tables(0).Rows.Count
                        lblQtd.Text = iCont
                        lblQtd.Refresh()
                        ProgressBar1.Maximum = iCont - 1
                        For i = 0 To (objDs.Tables(0).Rows.Count - 1)
                            Dim tipo As New clnTipoEquipamento
                            ' AuxPessoa holds the equipment type code in this branch; resetting it
                            ' means a row without a usable Tipo never creates a link.
                            AuxPessoa = 0
                            AuxFabricante = 0
                            ' Rows without Marca do nothing beyond advancing the progress bar, so
                            ' a type can be imported only together with a brand.
                            If IsDBNull(objDs.Tables(0).Rows(i)("Marca")) = False Then
                                Dim fabricante As New clnfabricante()
                                fabricante.buscarPorCampo("nomefabricante", objDs.Tables(0).Rows(i)("Marca"))
                                If fabricante.numregistros > 0 Then
                                    AuxFabricante = fabricante.codfabricante
                                Else
                                    ' Here the brand is cut to 50 characters with no removal of
                                    ' quotes, unlike the brand handling of the first branch.
                                    fabricante.nomefabricante = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("Marca"), 1, 50)
                                    fabricante.imagempadrao = ""
                                    fabricante.arquivoimagem = ""
                                    fabricante.gravar()
                                    ' Same rule as above: buscarcod minus one, read straight after
                                    ' gravar, is taken as the new manufacturer's code.
                                    AuxFabricante = fabricante.buscarcod - 1
                                End If
                                fabricante = Nothing

                                ' When Tipo is empty no type is resolved and AuxPessoa stays 0, so
                                ' the link step below is skipped.
                                If IsDBNull(objDs.Tables(0).Rows(i)("Tipo")) = False Then
                                    tipo.Buscar("descricao", objDs.Tables(0).Rows(i)("Tipo"))
                                    ' Only exactly one match is reused; zero matches, and also
                                    ' more than one, fall into the else branch and create another
                                    ' type with this description.
                                    If tipo.NumRegistros = 1 Then  'Busca cod
                                        AuxPessoa = tipo.codtipoequipamento
                                    Else  'Inclui
                                        tipo.arquivoimagem = ""
                                        ' Quotes are removed and the description cut to 70
                                        ' characters.
                                        tipo.descricao = Microsoft.VisualBasic.Mid(Replace(objDs.Tables(0).Rows(i)("Tipo"), "'", ""), 1, 70)
                                        ' Valor is optional; without it valor_hora is left at
                                        ' whatever the new object holds.
                                        If Not IsDBNull(objDs.Tables(0).Rows(i)("Valor")) Then
                                            tipo.valor_hora = objDs.Tables(0).Rows(i)("Valor")
                                        End If
                                        tipo.Gravar()
                                        ' The new type's code is taken from buscarcod minus one
                                        ' straight after Gravar.
                                        AuxPessoa = tipo.BuscarCod - 1
                                    End If
                                End If
                                tipo = Nothing

                                ' A link is written only with a positive type code; AuxFabricante
                                ' may still be 0 if the manufacturer save produced no code.
                                If AuxPessoa > 0 Then
                                    'incluir na tabela equipamentofabricante
                                    Dim equipamento As New clnEquipamentofabricante
                                    ' The search uses both columns, so the same type may be linked
                                    ' to several manufacturers but each pair is written once.
                                    equipamento.Buscar2("codtipoequipamento", AuxPessoa, "codfabricante", AuxFabricante)
                                    If equipamento.NumRegistros = 0 Then
                                        equipamento.codtipoequipamento = AuxPessoa
                                        equipamento.codfabricante = AuxFabricante
                                        equipamento.Gravar()
                                        ' In this branch lblAtual counts new type and manufacturer
                                        ' links.
                                        iCont2 = iCont2 + 1
                                    End If

                                End If
                            End If

                            Me.ProgressBar1.PerformStep()
                            lblAtual.Text = iCont2
                            lblAtual.Refresh()

                        Next
                        objCon.Close()
                        objCon.Dispose()
                        objDs.Dispose()
                        objDa.Dispose()
                    Catch ex As Exception
                        If ex.Message = "O provedor 'Microsoft.ACE.OLEDB.12.0' não está registrado na máquina local." Then
                            MsgBox("Erro: " + ex.Message + Chr(13) + "Baixe o Microsoft Access database engine do site da Microsoft e atualize sua máquina:" & Chr(13) & "http://www.microsoft.com/downloads/details.aspx?FamilyID=C06B8369-60DD-4B64-A44B-84B371EDE16D&displaylang=en", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        Else
                            MsgBox("Erro: " + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        End If
                        Exit Select
                    End Try
                    Me.ProgressBar1.Visible = False

                ' Clients: each row with a nome not already registered becomes a client record
                ' built from many optional columns, and may also get one contact. Rows whose name
                ' already exists are left unchanged.
                Case 2 'CLIENTES
                    Me.ProgressBar1.Refresh()
                    Me.Refresh()
                    ProgressBar1.Minimum = 1
                    ProgressBar1.Step = 1
                    Try
                        Dim cnxStr = "Provider=Microsoft.Jet.OleDb.4.0;" & _
                        "data source=" & txtNomeArquivo.Text & _
                        ";Extended Properties=" & strversao + "; OLE DB Services= -1;"
                        vConexao &= "data source=" & txtNomeArquivo.Text & ";Extended Properties=" & strversao & ""
                        ' This branch opens its connection with cnxStr, built from the provider,
                        ' the path and strversao, so the "OLEDB;" prefix and the earlier value of
                        ' vConexao have no effect here.
                        Dim objCon As OleDbConnection = New OleDbConnection(cnxStr)
                        Dim strNomePlanilha As String
                        Dim dtsSchema As New DataTable
                        Dim restrictions() As Object = New Object() {Nothing, Nothing, Nothing, "TABLE"}
                        objCon.Open()
                        dtsSchema = objCon.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, restrictions)
                        strNomePlanilha = dtsSchema.Rows(0)("TABLE_NAME").ToString
                        Dim objDa As OleDbDataAdapter = New OleDbDataAdapter("select * from [" & strNomePlanilha & "]", objCon)
                        Dim objDs As DataSet = New DataSet
                        Dim j, i, iCont As Integer
                        Dim iCont2 As Integer = 0
                        objDa.Fill(objDs)
                        iCont = objDs.Tables(0).Rows.Count
                        lblQtd.Text = iCont
                        lblQtd.Refresh()
                        ProgressBar1.Maximum = iCont - 1
                        For i = 0 To (objDs.Tables(0).Rows.Count - 1)
                            Dim cli As New clnclientes
                            AuxPessoa = 0
                            ' Rows without nome are skipped and only advance the progress bar.
                            If IsDBNull(objDs.Tables(0).Rows(i)("nome")) = False Then
                                ' The name search is built as an SQL literal: quotes are removed
                                ' and the text cut to 60 characters before being wrapped in single
                                ' quotes.
                                cli.procurar("nomerazao", "=", "'" & Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("nome").ToString.Replace("'", ""), 1, 60) & "'")
                                ' A zero count means no client carries this name; otherwise the
                                ' row goes to the else branch and nothing is written for it.
                                If cli.NumRegistros = 0 And IsDBNull(objDs.Tables(0).Rows(i)("nome")) = False Then
                                    'inclui
                                    cli.nomerazao = Replace(Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("nome").ToString.ToUpper, 1, 60), "'", "")
                                    ' Line breaks inside the cell would split the stored name, so
                                    ' both LF and CR become spaces; the name is stored in upper
                                    ' case.
                                    cli.nomerazao = cli.nomerazao.Replace(vbLf, " ").Replace(vbCr, " ")
                                    If IsDBNull(objDs.Tables(0).Rows(i)("fantasia")) = False Then
                                        ' An empty fantasy name is not stored, leaving
                                        ' nomefantasia unset.
                                        If Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("fantasia").ToString.ToUpper, 1, 60) <> "" Then
                                            cli.nomefantasia = Replace(Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("fantasia").ToString.ToUpper, 1, 60), "'", "")
                                            cli.nomefantasia = cli.nomefantasia.Replace(vbLf, " ").Replace(vbCr, " ")
                                        End If
                                    End If
                                    Dim cpf As String = ""
                                    Dim cnpj As String = ""
                                    Dim strZero As String
                                    If IsDBNull(objDs.Tables(0).Rows(i)("cpf")) = False Then
                                        ' Dots and dashes are removed, the result cut to 11
                                        ' characters and quotes removed; for example
                                        ' "123.456.789-0" becomes "1234567890".
                                        cpf = Replace(Microsoft.VisualBasic.Mid(Replace(Replace(objDs.Tables(0).Rows(i)("cpf"), ".", ""), "-", ""), 1, 11), "'", "")
                                    End If
                                    If cpf <> "" Then
                                        ' Left-padding with zeros restores digits lost when the
                                        ' sheet stored the value as a number: "1234567890" has 10
                                        ' characters, so lim is 1 and the stored CPF is
                                        ' "01234567890". The cut to 11 above keeps lim from going
                                        ' negative.
                                        Dim lim As Integer = 11 - cpf.Length
                                        strZero = StrDup(lim, "0")
                                        cpf = strZero & cpf
                                    End If
                                    cli.cpf = cpf
                                    If IsDBNull(objDs.Tables(0).Rows(i)("cnpj")) = False Then
                                        ' Dots, slashes and dashes are removed and the result cut
                                        ' to 14 characters, then padded on the left to 14 as with
                                        ' the CPF: "1.234.567/0001-89" becomes "1234567000189",
                                        ' which has 13 characters and is stored as
                                        ' "01234567000189".
                                        cnpj = Replace(Microsoft.VisualBasic.Mid(Replace(Replace(Replace(objDs.Tables(0).Rows(i)("cnpj"), ".", ""), "/", ""), "-", ""), 1, 14), "'", "")
                                    End If
                                    If cnpj <> "" Then
                                        Dim lim As Integer = 14 - cnpj.Length
                                        strZero = StrDup(lim, "0")
                                        cnpj = strZero & cnpj
                                    End If
                                    cli.cnpj = cnpj

                                    ' A CPF wins over a CNPJ: when both are present the CNPJ is
                                    ' cleared and naturezajuridica is "2"; a row with only a CNPJ
                                    ' gets "1".
                                    If cli.cpf <> "" Then
                                        cli.naturezajuridica = "2" 'fisico
                                        cli.cnpj = ""
                                    Else
                                        cli.cpf = ""
                                        cli.naturezajuridica = "1"
                                    End If
                                    ' A row with neither document ends up as "2", overriding the
                                    ' "1" set just above.
                                    If cli.cpf = "" And cli.cnpj = "" Then
                                        cli.naturezajuridica = "2"
                                    End If

                                    ' Municipal registration is cut to 15 characters and state
                                    ' registration to 14.
                                    If IsDBNull(objDs.Tables(0).Rows(i)("im")) = False Then
                                        cli.inscricaomunicipal = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("im"), 1, 15)
                                    End If

                                    If IsDBNull(objDs.Tables(0).Rows(i)("ie")) = False Then
                                        cli.inscricaoestadual = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("ie"), 1, 14)
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("telefone")) = False Then
                                        'verificar telefones validos
                                        If chkValTelefone.Checked Then  'valida
                                            ' With the check box ticked the phone is stored only
                                            ' when isValidTelefone accepts the value already cut
                                            ' to 40 characters; a rejected phone is left empty
                                            ' rather than failing the row. Unticked, the value is
                                            ' stored as it is.
                                            If isValidTelefone(Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("telefone"), 1, 40)) Then
                                                cli.telefonegeral = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("telefone"), 1, 40)
                                            End If
                                        Else
                                            cli.telefonegeral = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("telefone"), 1, 40)
                                        End If
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("fax")) = False Then
                                        ' The fax is stored without any validation, only cut to 40
                                        ' characters.
                                        cli.telefonefax = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("fax"), 1, 40)
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("celular")) = False Then
                                        If chkValCelular.Checked() Then
                                            ' Same rule as the main phone, using
                                            ' isValidTelefoneCelular and chkValCelular.
                                            If isValidTelefoneCelular(Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("celular"), 1, 40)) Then
                                                cli.telefonecelular = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("celular"), 1, 40)
                                            End If
                                        Else
                                            cli.telefonecelular = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("celular"), 1, 40)
                                        End If
                                    End If
                                    Dim msgx As String
                                    Dim CodCliente As Integer
                                    If IsDBNull(objDs.Tables(0).Rows(i)("nascimento")) = False Then
                                        ' Dates in or before 1900 are treated as filler and no
                                        ' birthday is stored.
                                        If Year(objDs.Tables(0).Rows(i)("nascimento")) > 1900 Then
                                            ' Day and month are cut from fixed positions of the
                                            ' short date text, which assumes a day-first two-digit
                                            ' format: "05/03/1990" gives "05" and "03", stored as
                                            ' "05/03"; the year is dropped.
                                            Dim dies As String = Mid(FormatDateTime(objDs.Tables(0).Rows(i)("nascimento"), DateFormat.ShortDate), 1, 2)
                                            Dim mess As String = Mid(FormatDateTime(objDs.Tables(0).Rows(i)("nascimento"), DateFormat.ShortDate), 4, 2)
                                            cli.diamesnascimento = dies + "/" & mess
                                        End If
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("sexo")) = False Then
                                        ' Accepted values, case ignored, are MASCULINO, M or HOMEM
                                        ' for "M" and FEMININO, F or MULHER for "F"; any other
                                        ' text becomes "N".
                                        Select Case objDs.Tables(0).Rows(i)("sexo").ToString.ToUpper
                                            Case "MASCULINO", "M", "HOMEM"
                                                cli.sexo = "M"
                                            Case "FEMININO", "F", "MULHER"
                                                cli.sexo = "F"
                                            Case Else
                                                cli.sexo = "N"
                                        End Select
                                    Else
                                        'verifica sexo pelo nome
                                        Dim snome As String = ""
                                        ' With no sexo column value, SexoPeloNome guesses from the
                                        ' name stored above, which is already upper case and has
                                        ' its line breaks replaced.
                                        snome = SexoPeloNome(cli.nomerazao)
                                        cli.sexo = snome
                                    End If
                                    cli.tipoatendimento = "N"
                                    If IsDBNull(objDs.Tables(0).Rows(i)("email")) = False Then
                                        'validação email
                                        If chkValEmal.Checked() Then
                                            ' The email is cut to 40 characters before validation,
                                            ' so the stored value is exactly what IsValidEmail
                                            ' accepted.
                                            If IsValidEmail(Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("email"), 1, 40)) Then
                                                cli.emailgeral = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("email"), 1, 40)
                                            End If
                                        Else
                                            cli.emailgeral = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("email"), 1, 40)
                                        End If
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("cep")) = False Then
                                        ' The CEP is read only when present, but the cleaning
                                        ' below runs for every new client, on the imported value
                                        ' or on whatever cepc already held.
                                        cli.cepc = objDs.Tables(0).Rows(i)("cep")
                                    End If
                                    ' Dots and dashes are removed and the result cut to 8
                                    ' characters: "12.345-678" becomes "12345678".
                                    cli.cepc = Replace(Replace(cli.cepc, ".", ""), "-", "")
                                    cli.cepc = Mid(cli.cepc, 1, 8)
                                    If IsDBNull(objDs.Tables(0).Rows(i)("bairro")) = False Then
                                        cli.bairroc = objDs.Tables(0).Rows(i)("bairro")
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("logradouro")) = False Then
                                        cli.logradouroc = objDs.Tables(0).Rows(i)("logradouro")
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("numero")) = False Then
                                        cli.numeroc = objDs.Tables(0).Rows(i)("numero")
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("complemento")) = False Then
                                        cli.complementoc = objDs.Tables(0).Rows(i)("complemento")
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("uf")) = False Then
                                        cli.ufc = objDs.Tables(0).Rows(i)("uf")
                                    End If

                                    If IsDBNull(objDs.Tables(0).Rows(i)("cidade")) = False Then
                                        cli.cidadec = objDs.Tables(0).Rows(i)("cidade")
                                    End If
                                    If IsDBNull(objDs.Tables(0).Rows(i)("credito")) = False Then
                                        ' Non-numeric credit text becomes 0; an empty cell leaves
                                        ' limitecredito untouched.
                                        If IsNumeric(objDs.Tables(0).Rows(i)("credito")) Then
                                            cli.limitecredito = objDs.Tables(0).Rows(i)("credito")
                                        Else
                                            cli.limitecredito = 0
                                        End If
                                    End If

                                    ' Text gathered here is placed in front of the import note
                                    ' written to observacoes.
                                    Dim msg As String = "" 'atribui obs

                                    Try
                                        ' The following columns are optional: when one is absent
                                        ' from the sheet, reading it throws and the empty Catch
                                        ' lets the row continue without that value.
                                        If IsNothing(objDs.Tables(0).Rows(i)("TELEFONE_RESIDENCIA")) = False Then
                                            msg = "TELEFONE RESIDENCIAL: " & objDs.Tables(0).Rows(i)("TELEFONE_RESIDENCIA") & Chr(10)
                                        End If
                                    Catch ex As Exception

                                    End Try
                                    Try
                                        ' Only values that parse as dates are copied; the same
                                        ' date is used for both the inclusion date and the last
                                        ' update of the registration data.
                                        If IsNothing(objDs.Tables(0).Rows(i)("DATA_CADASTRO")) = False Then
                                            If IsDate(objDs.Tables(0).Rows(i)("DATA_CADASTRO")) Then
                                                cli.datainclusao = objDs.Tables(0).Rows(i)("DATA_CADASTRO")
                                                cli.dataatucadastral = objDs.Tables(0).Rows(i)("DATA_CADASTRO")
                                            End If
                                        Else

                                            cli.datainclusao = Date.Today
                                            cli.dataatucadastral = Date.Today
                                        End If
                                    Catch ex As Exception

                                    End Try
                                    Try
                                        ' When an RG column exists its value goes into
                                        ' inscricaoestadual, cut to 14 characters, replacing any
                                        ' IE read earlier for this row.
                                        If IsNothing(objDs.Tables(0).Rows(i)("RG")) = False Then
                                            cli.inscricaoestadual = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("RG"), 1, 14)
                                        End If
                                    Catch ex As Exception

                                    End Try
                                    Try
                                        If IsNothing(objDs.Tables(0).Rows(i)("OBSERVACOES")) = False Then
                                            ' This assignment replaces the residential phone text
                                            ' gathered above instead of adding to it.
                                            msg = objDs.Tables(0).Rows(i)("OBSERVACOES") & Chr(10)
                                        End If
                                    Catch ex As Exception

                                    End Try
                                    CodCliente = 0
                                    ' vGerarCodigo is shared state outside this form; it is
                                    ' cleared before each client and set to True only when the
                                    ' sheet carries a CODCLIENTE value, so gravar can tell whether
                                    ' a code came from the sheet.
                                    vGerarCodigo = False
                                    Try
                                        If IsNothing(objDs.Tables(0).Rows(i)("CODCLIENTE")) = False Then
                                            ' A CODCLIENTE that cannot be converted to Integer
                                            ' throws here, and the empty Catch leaves CodCliente
                                            ' at 0 and vGerarCodigo False.
                                            CodCliente = objDs.Tables(0).Rows(i)("CODCLIENTE")
                                            cli.codcliente = CodCliente
                                            vGerarCodigo = True
                                        End If
                                    Catch ex As Exception

                                    End Try
                                    cli.status = 1
                                    cli.dataultimaalteracao = Date.Today
                                    ' The import note records the file path and today's date after
                                    ' any text gathered from the optional columns.
                                    cli.observacoes = msg & "CLIENTE IMPORTADO DA PLANILHA " & txtNomeArquivo.Text & " EM " & Date.Today.ToShortDateString
                                    cli.gravar()
                                    ' The flag is cleared right after the save so later saves
                                    ' elsewhere are not affected by this row.
                                    vGerarCodigo = False
                                    ' In this branch lblAtual counts new clients.
                                    iCont2 = iCont2 + 1
                                    ' The new client's code is taken as buscarcod minus one right
                                    ' after gravar; the contact below is attached to this code.
                                    AuxPessoa = cli.buscarcod - 1
                                    'verifica contatos
                                    If IsDBNull(objDs.Tables(0).Rows(i)("nome_contato")) = False Then
                                        ' A contact is created only when nome_contato is neither
                                        ' empty nor the placeholder "N/C".
                                        If objDs.Tables(0).Rows(i)("nome_contato") <> "N/C" And objDs.Tables(0).Rows(i)("nome_contato") <> "" Then
                                            Dim contatos As New clnclientecontatos
                                            'CARREGA OS OBJETOS
                                            If IsDBNull(objDs.Tables(0).Rows(i)("nome_contato")) = False Then
                                                contatos.nomecontato = objDs.Tables(0).Rows(i)("nome_contato")
                                            End If
                                            If IsDBNull(objDs.Tables(0).Rows(i)("celular_contato")) = False Then
                                                contatos.telefone = objDs.Tables(0).Rows(i)("celular_contato")
                                            End If
                                            If IsDBNull(objDs.Tables(0).Rows(i)("cargo_contato")) = False Then
                                                contatos.cargo = objDs.Tables(0).Rows(i)("cargo_contato")
                                            End If
                                            If IsDBNull(objDs.Tables(0).Rows(i)("departamento_contato")) = False Then
                                                contatos.departamento = objDs.Tables(0).Rows(i)("departamento_contato")
                                            End If
                                            If IsDBNull(objDs.Tables(0).Rows(i)("email_contato")) = False Then
                                                contatos.email = objDs.Tables(0).Rows(i)("email_contato")
                                            End If
                                            contatos.apelido = ""
                                            ' Every notification option for an imported contact
                                            ' starts off disabled.
                                            contatos.sms_andamento = False
                                            contatos.sms_cobranca = False
                                            contatos.sms_orcamento = False
                                            contatos.email_andamento = False
                                            contatos.email_cobranca = False
                                            contatos.email_orcamento = False
                                            contatos.codcliente = AuxPessoa
                                            contatos.gravar()
                                        End If
                                    End If
                                Else
                                    ' An existing client's code is read, but no field of that
                                    ' client is changed by the import.
                                    AuxPessoa = cli.codcliente
                                End If

                            End If

                            Me.ProgressBar1.PerformStep()
                            lblAtual.Text = iCont2
                            lblAtual.Refresh()

                        Next
                        objCon.Close()
                        objCon.Dispose()
                        objDs.Dispose()
                        objDa.Dispose()


                    Catch ex As Exception
                        If ex.Message = "O provedor 'Microsoft.ACE.OLEDB.12.0' não está registrado na máquina local." Then
                            MsgBox("Erro: " + ex.Message + Chr(13) + "Baixe o Microsoft Access database engine do site da Microsoft e atualize sua máquina:" & Chr(13) & "http://www.microsoft.com/downloads/details.aspx?FamilyID=C06B8369-60DD-4B64-A44B-84B371EDE16D&displaylang=en", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        Else
                            MsgBox("Erro: " + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        End If
                        Exit Select

                    End Try
                    Me.ProgressBar1.Visible = False
                ' Products: each row with a descricao resolves or creates its unit, manufacturer,
                ' model, group, subgroup and department, fills prices and stock, then inserts a
                ' new product or edits the one found by description.
                Case 3 'PRODUTOS
                    Me.ProgressBar1.Refresh()
                    Me.Refresh()
                    ProgressBar1.Minimum = 1
                    ProgressBar1.Step = 1
                    Try
                        Dim cnxStr = "Provider=Microsoft.Jet.OleDb.4.0;" &
                        "data source=" & txtNomeArquivo.Text &
                        ";Extended Properties=" & strversao + "; OLE DB Services= -1;"
                        vConexao &= "data source=" & txtNomeArquivo.Text & ";Extended Properties=" & strversao & ""
                        ' Like the client branch, this connection is opened with cnxStr rather
                        ' than vConexao.
                        Dim objCon As OleDbConnection = New OleDbConnection(cnxStr)
                        Dim strNomePlanilha As String
                        Dim dtsSchema As New DataTable
                        Dim restrictions() As Object = New Object() {Nothing, Nothing, Nothing, "TABLE"}
                        objCon.Open()
                        dtsSchema = objCon.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, restrictions)
                        strNomePlanilha = dtsSchema.Rows(0)("TABLE_NAME").ToString
                        Dim objDa As OleDbDataAdapter = New OleDbDataAdapter("select * from [" & strNomePlanilha & "]", objCon)
                        Dim objDs As DataSet = New DataSet
                        Dim i, iCont As Integer
                        Dim iCont2 As Integer = 0
                        objDa.Fill(objDs)
                        iCont = objDs.Tables(0).Rows.Count
                        lblQtd.Text = iCont
                        lblQtd.Refresh()
                        ProgressBar1.Maximum = iCont - 1
                        For i = 0 To (objDs.Tables(0).Rows.Count - 1)
                            ' Despite its name, cli is a product record in this branch, and
                            ' AuxPessoa holds the product code.
                            Dim cli As New clnprodutos
                            AuxPessoa = 0
                            If IsDBNull(objDs.Tables(0).Rows(i)("descricao")) = False Then
                                ' The search uses the same cleaned text as the stored description
                                ' (upper case, no quotes, 70 characters), so a rerun finds
                                ' products imported before.
                                cli.buscaProduto("descricao", "=", "'" & Microsoft.VisualBasic.Mid(Replace(objDs.Tables(0).Rows(i)("descricao").ToString.ToUpper, "'", ""), 1, 70) & "'")
                                ' Only a single match counts as existing; no match, and also more
                                ' than one, lead to inserting a new product.
                                If cli.NumRegistros = 1 Then
                                    AuxPessoa = cli.codproduto
                                End If

                                cli.descricao = Microsoft.VisualBasic.Mid(Replace(objDs.Tables(0).Rows(i)("descricao").ToString.ToUpper, "'", ""), 1, 70)
                                ' Backslashes become slashes and line breaks become spaces so the
                                ' description stays on one line.
                                cli.descricao = Replace(cli.descricao, "\", "/")
                                cli.descricao = cli.descricao.Replace(vbLf, " ")
                                cli.descricao = cli.descricao.Replace(vbCr, " ")

                                ' Both an empty cell and the literal text "NULL" fall back to the
                                ' unit "UND".
                                Dim txtunidade As String = "UND"
                                Dim clsUnd As New clnunidades
                                If IsDBNull(objDs.Tables(0).Rows(i)("unidade")) = False Then
                                    If txtunidade.Trim <> "" Then
                                        txtunidade = IIf(objDs.Tables(0).Rows(i)("unidade") <> "NULL", objDs.Tables(0).Rows(i)("unidade"), "UND")
                                    End If
                                End If
                                ' Units are matched by description cut to 40 characters; a missing
                                ' unit is created with its sigla set to the lower-case text, not
                                ' fractional, and its code is taken as buscarcod minus one.
                                clsUnd.BuscarPorCampo("descricao", Microsoft.VisualBasic.Mid(txtunidade, 1, 40))
                                If clsUnd.numregistros = 1 Then
                                    Auxund = clsUnd.codunidade
                                Else
                                    clsUnd.descricao = Microsoft.VisualBasic.Mid(txtunidade, 1, 40)
                                    clsUnd.sigla = txtunidade.ToLower
                                    clsUnd.fracionado = False
                                    clsUnd.gravar()
                                    Auxund = clsUnd.buscarcod - 1
                                End If
                                clsUnd = Nothing
                                ' The same unit is used for buying and selling, which fits the
                                ' conversion factor of 1 set below.
                                cli.undcompra = Auxund
                                cli.undvenda = Auxund
                                cli.usaremos = True

                                'fabricante
                                Dim clifab As New clnfabricante
                                AuxFabricante = 0
                                ' A missing, "NULL" or empty manufacturer falls back to the fixed
                                ' "NÃO INFORMADO" entry, so every product gets a manufacturer.
                                Dim txtFabricante As String = "NÃO INFORMADO"
                                If IsDBNull(objDs.Tables(0).Rows(i)("fabricante")) = False Then
                                    If objDs.Tables(0).Rows(i)("fabricante") <> "NULL" Then
                                        txtFabricante = Replace(objDs.Tables(0).Rows(i)("fabricante"), "'", "")
                                    End If
                                End If
                                If txtFabricante = "" Then txtFabricante = "NÃO INFORMADO"
                                ' The manufacturer is searched and created in upper case, cut to
                                ' 50 characters.
                                clifab.buscarPorCampo("nomefabricante", Microsoft.VisualBasic.Mid(txtFabricante.ToUpper, 1, 50))
                                If clifab.numregistros <> 0 Then
                                    AuxFabricante = clifab.codfabricante
                                Else
                                    clifab.nomefabricante = Microsoft.VisualBasic.Mid(txtFabricante.ToUpper, 1, 50)
                                    clifab.imagempadrao = ""
                                    clifab.arquivoimagem = ""
                                    clifab.gravar()
                                    AuxFabricante = clifab.buscarcod - 1
                                End If
                                clifab = Nothing
                                Dim climod As New clnmarcamodelo
                                AuxMarcaModelo = 0
                                ' The model follows the same fallback rules; when it has to be
                                ' created it is attached to the manufacturer just resolved, while
                                ' an existing model keeps its own manufacturer.
                                Dim txtModelo As String = "NÃO INFORMADO"
                                If IsDBNull(objDs.Tables(0).Rows(i)("modelo")) = False Then
                                    If objDs.Tables(0).Rows(i)("modelo") <> "NULL" Then
                                        txtModelo = Replace(objDs.Tables(0).Rows(i)("modelo"), "'", "")
                                    End If
                                End If
                                If txtModelo = "" Then txtModelo = "NÃO INFORMADO"
                                climod.BuscarPorCampo("descricao", Microsoft.VisualBasic.Mid(txtModelo.ToUpper, 1, 50))
                                If climod.numregistros <> 0 Then
                                    AuxMarcaModelo = climod.codmarcamodelo
                                Else
                                    climod.descricao = Microsoft.VisualBasic.Mid(txtModelo.ToUpper, 1, 50)
                                    climod.codfabricante = AuxFabricante
                                    climod.gravar()
                                    AuxMarcaModelo = climod.buscarcod - 1
                                End If
                                climod = Nothing

                                ' Codes of 0 are not copied, leaving the product's fields as they
                                ' were.
                                If AuxFabricante > 0 Then
                                    cli.codfabricante = AuxFabricante
                                End If
                                If AuxMarcaModelo > 0 Then
                                    cli.codmarcamodelo = AuxMarcaModelo
                                End If
                                cli.qtdestoqueatual = 0
                                ' Stock and sale price default to 0, and a non-numeric cell also
                                ' gives 0: "abc" stores 0, "12,5" stores its numeric value.
                                If IsNothing(objDs.Tables(0).Rows(i)("estoque")) = False Then
                                    If IsDBNull(objDs.Tables(0).Rows(i)("estoque")) = False Then
                                        cli.qtdestoqueatual = IIf(IsNumeric(objDs.Tables(0).Rows(i)("estoque")) = True, objDs.Tables(0).Rows(i)("estoque"), 0)
                                    End If
                                End If
                                cli.precodevenda = 0
                                If IsNothing(objDs.Tables(0).Rows(i)("preco_venda")) = False Then
                                    If IsDBNull(objDs.Tables(0).Rows(i)("preco_venda")) = False Then
                                        cli.precodevenda = IIf(IsNumeric(objDs.Tables(0).Rows(i)("preco_venda")) = True, objDs.Tables(0).Rows(i)("preco_venda"), 0)
                                    End If
                                End If
                                ' Cost starts at 0 and is replaced only by the optional
                                ' customedioproduto column below.
                                cli.precocusto = 0
                                cli.statusproduto = "1"
                                cli.tipoestoque = "1"
                                cli.fatorconversao = 1
                                'grupos e subgrupos
                                Dim auxgrupo As Integer = 0
                                ' A group is resolved only when the grupo cell is not empty; a
                                ' cell with the text "NULL" is stored under the group "GERAL".
                                If IsDBNull(objDs.Tables(0).Rows(i)("grupo")) = False Then
                                    Dim clgrupo As New clngrupoproduto
                                    Dim txtgrupo As String = "GERAL"
                                    If objDs.Tables(0).Rows(i)("grupo") <> "NULL" Then
                                        txtgrupo = Replace(objDs.Tables(0).Rows(i)("grupo"), "'", "")
                                    End If
                                    clgrupo.BuscarPorCampo("descricao", Microsoft.VisualBasic.Mid(txtgrupo.ToUpper, 1, 50))
                                    If clgrupo.numregistros <> 0 Then
                                        auxgrupo = clgrupo.codgrupoproduto
                                    Else
                                        clgrupo.descricao = Microsoft.VisualBasic.Mid(txtgrupo.ToUpper, 1, 50)
                                        clgrupo.arquivoimagem = ""
                                        clgrupo.imagempadrao = ""
                                        clgrupo.gravar()
                                        auxgrupo = clgrupo.buscarcod - 1
                                    End If
                                    clgrupo = Nothing
                                End If
                                ' The subgroup step runs only when a group was resolved, so a
                                ' product never gets a subgroup without a group.
                                If auxgrupo > 0 Then
                                    cli.codgrupoproduto = auxgrupo

                                    Dim auxsubgrupo As Integer = 0
                                    Dim clsubgrupo As New clnsubgrupoproduto
                                    Dim txtsubgrupo As String = "GERAL"
                                    If IsDBNull(objDs.Tables(0).Rows(i)("subgrupo")) = False Then
                                        If objDs.Tables(0).Rows(i)("subgrupo") <> "NULL" Then
                                            txtsubgrupo = Replace(objDs.Tables(0).Rows(i)("subgrupo"), "'", "")
                                        End If
                                    End If
                                    ' Subgroups are searched within the resolved group, so the
                                    ' same subgroup name under two groups gives two records; an
                                    ' empty or "NULL" subgroup becomes "GERAL".
                                    clsubgrupo.buscarPorCampo2("descricao", Microsoft.VisualBasic.Mid(txtsubgrupo.ToUpper, 1, 50), auxgrupo)
                                    If clsubgrupo.numregistros = 1 Then
                                        auxsubgrupo = clsubgrupo.codsubgrupoproduto
                                    Else
                                        clsubgrupo.descricao = Microsoft.VisualBasic.Mid(txtsubgrupo.ToUpper, 1, 50)
                                        clsubgrupo.idgenero = 0
                                        clsubgrupo.codgrupoproduto = auxgrupo
                                        clsubgrupo.gravar()
                                        auxsubgrupo = clsubgrupo.buscarcod - 1
                                    End If
                                    If auxsubgrupo > 0 Then
                                        cli.codsubgrupo = auxsubgrupo
                                    End If
                                    clsubgrupo = Nothing
                                End If

                                ' The department falls back to "PRODUTOS EM GERAL"; unlike the
                                ' others it is searched without changing case.
                                Dim auxdepto As Integer = 0
                                Dim cdepto As New clndepartamento
                                Dim txtDepto As String = "PRODUTOS EM GERAL"
                                If IsDBNull(objDs.Tables(0).Rows(i)("departamento")) = False Then
                                    If objDs.Tables(0).Rows(i)("departamento") <> "NULL" Then
                                        txtDepto = Replace(objDs.Tables(0).Rows(i)("departamento"), "'", "")
                                    End If
                                End If
                                cdepto.buscarPorCampo("descricao", Microsoft.VisualBasic.Mid(txtDepto, 1, 50))
                                If cdepto.numregistros <> 0 Then
                                    auxdepto = cdepto.coddepartamento
                                Else
                                    cdepto.descricao = Microsoft.VisualBasic.Mid(txtDepto, 1, 50)
                                    cdepto.gravar()
                                    auxdepto = cdepto.buscarcod - 1
                                End If
                                cdepto = Nothing
                                If auxdepto > 0 Then
                                    cli.coddepartamento = auxdepto
                                End If
                                ' These columns are read only when the sheet has them; an error on
                                ' any of them skips the rest of this block, but the product is
                                ' still saved.
                                Try
                                    If objDs.Tables(0).Columns.Contains("descricao_reduzida") Then
                                        If IsDBNull(objDs.Tables(0).Rows(i)("descricao_reduzida")) = False Then
                                            ' Quotes become spaces here instead of being removed,
                                            ' and the reduced description is cut to 29 characters.
                                            cli.descricaored = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("descricao_reduzida").ToString.Replace("'", " "), 1, 29)
                                        End If
                                    End If
                                    If objDs.Tables(0).Columns.Contains("codprodfabricante") Then
                                        If IsDBNull(objDs.Tables(0).Rows(i)("codprodfabricante")) = False Then
                                            cli.codprodfabricante = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("codprodfabricante").ToString.Replace("'", " "), 1, 14)
                                        End If
                                    End If
                                    If objDs.Tables(0).Columns.Contains("estoque_min") Then
                                        If IsDBNull(objDs.Tables(0).Rows(i)("estoque_min")) = False AndAlso IsNumeric(objDs.Tables(0).Rows(i)("estoque_min")) Then
                                            cli.qtdestoqueminimo = objDs.Tables(0).Rows(i)("estoque_min")
                                        End If
                                    End If
                                    If objDs.Tables(0).Columns.Contains("codigodebarras") Then
                                        If IsDBNull(objDs.Tables(0).Rows(i)("codigodebarras")) = False Then
                                            If IsNumeric(objDs.Tables(0).Rows(i)("codigodebarras").ToString.Replace("'", " ")) Then
                                                ' Short numeric codes are padded to eight digits:
                                                ' "123" becomes "00000123"; codes of eight or more
                                                ' characters are cut to 14, and non-numeric text is
                                                ' stored as empty.
                                                If objDs.Tables(0).Rows(i)("codigodebarras").ToString.Replace("'", " ").ToString.Length < 8 Then
                                                    cli.codigodebarras = (CInt(objDs.Tables(0).Rows(i)("codigodebarras").ToString.Replace("'", " "))).ToString("00000000")
                                                Else
                                                    cli.codigodebarras = Microsoft.VisualBasic.Mid(objDs.Tables(0).Rows(i)("codigodebarras").ToString.Replace("'", " "), 1, 14)
                                                End If
                                            Else
                                                cli.codigodebarras = ""
                                            End If
                                        End If
                                    End If
                                    If objDs.Tables(0).Columns.Contains("customedioproduto") Then
                                        If IsDBNull(objDs.Tables(0).Rows(i)("customedioproduto")) = False AndAlso IsNumeric(objDs.Tables(0).Rows(i)("customedioproduto")) Then
                                            ' A numeric average cost sets both the cost price and
                                            ' customedioproduto to the same value.
                                            cli.precocusto = objDs.Tables(0).Rows(i)("customedioproduto")
                                            cli.customedioproduto = objDs.Tables(0).Rows(i)("customedioproduto")
                                        End If
                                    End If
                                    If objDs.Tables(0).Columns.Contains("produtoequivalente") Then
                                        If IsDBNull(objDs.Tables(0).Rows(i)("produtoequivalente")) = False Then
                                            cli.produtoequivalente = objDs.Tables(0).Rows(i)("produtoequivalente")
                                        End If
                                    End If
                                    If objDs.Tables(0).Columns.Contains("infoadicionais") Then
                                        If IsDBNull(objDs.Tables(0).Rows(i)("infoadicionais")) = False Then
                                            cli.infoadicionais = objDs.Tables(0).Rows(i)("infoadicionais")
                                        End If
                                    End If

                                Catch ex As Exception

                                End Try
                                ' A zero code means no single match was found, so the product is
                                ' inserted and its code taken as buscarcod minus one; otherwise
                                ' the found product is edited with the imported values.
                                If AuxPessoa = 0 Then
                                    cli.gravar()
                                    AuxPessoa = cli.buscarcod - 1
                                Else
                                    ' The temporary photo fields are cleared and the code set
                                    ' before editar, so the edit targets the found product.
                                    cli.tmpfoto01 = ""
                                    cli.tmpfoto02 = ""
                                    cli.tmpfoto03 = ""
                                    cli.tmpfoto04 = ""
                                    cli.tmpfoto05 = ""
                                    cli.codproduto = AuxPessoa
                                    cli.editar()
                                End If
                                ' In this branch lblAtual counts every product inserted or edited.
                                iCont2 = iCont2 + 1
                            End If

                            Me.ProgressBar1.PerformStep()
                            lblAtual.Text = iCont2
                            lblAtual.Refresh()

                        Next
                        objCon.Close()
                        objCon.Dispose()
                        objDs.Dispose()
                        objDa.Dispose()


                    Catch ex As Exception
                        If ex.Message = "O provedor 'Microsoft.ACE.OLEDB.12.0' não está registrado na máquina local." Then
                            MsgBox("Erro: " + ex.Message + Chr(13) + "Baixe o Microsoft Access database engine do site da Microsoft e atualize sua máquina:" & Chr(13) & "http://www.microsoft.com/downloads/details.aspx?FamilyID=C06B8369-60DD-4B64-A44B-84B371EDE16D&displaylang=en", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        Else
                            MsgBox("Erro: " + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        End If
                        Exit Select

                    End Try
                    Me.ProgressBar1.Visible = False
            End Select
        Else
            Exit Sub
        End If

        ' Reached after any branch, including one left through Exit Select after an error, so the
        ' cursor is always restored and the closing message always appears.
        Me.Cursor = Cursors.Default
        Me.ProgressBar1.Visible = False
        MsgBox("Fim da operação", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)

    End Sub

    Private Sub frmImporta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Common form setup is done by modMileRo.ConfigForm as soon as the form loads.
        modMileRo.ConfigForm(Me)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets both counters and lists the exact column names the chosen destination reads, so the
    ''' user can check the sheet before importing.
    ''' </summary>
    Private Sub cbotipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbotipo.SelectedIndexChanged
        lblQtd.Text = "0"
        lblAtual.Text = "0"
        ' The layout button stays disabled until a destination is chosen.
        btnLeiaute.Enabled = cbotipo.SelectedIndex >= 0
        Select Case cbotipo.SelectedIndex
            Case 0  'Marcas/Modelos
                lblDetalhe.Text = "Marca, Modelo"
            Case 1  'tipos de equipamentos
                lblDetalhe.Text = "Tipo, Marca, Valor"
            Case 2  'clientes
                lblDetalhe.Text = "Nome, Fantasia, CPF, CNPJ, IE, IM, Telefone, Fax, Celular, Nascimento, Sexo, email, CEP, Bairro, Logradouro, Numero, Complemento, UF, Cidade, Credito, " &
                                  "Nome_contato, Cargo_Contato, Departamento_Contato, Celular_Contato, Email_Contato"
            Case 3
                lblDetalhe.Text = "Descricao, unidade, fabricante, modelo, estoque, preco_venda, grupo, subgrupo, departamento"
        End Select
        ' The instruction text is placed in front of the column list after the Select, so every
        ' destination shows the same notice.
        lblDetalhe.Text = "O arquivo Excel deve ter as colunas com os nomes EXATAMENTE iguais a: " & vbCr & vbCr & lblDetalhe.Text
        ' The validation boxes only affect the client import, so they are shown just for that
        ' destination.
        chkValCelular.Visible = cbotipo.SelectedIndex = 2
        chkValTelefone.Visible = cbotipo.SelectedIndex = 2
        chkValEmal.Visible = cbotipo.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Switches between the heights 175 and 229; any other height goes to 175.
    ''' </summary>
    Private Sub btnLeiaute_Click(sender As Object, e As EventArgs) Handles btnLeiaute.Click
        If Me.Height = 175 Then
            Me.Height = 229
        Else
            Me.Height = 175
        End If
    End Sub
End Class
