Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The stock part driven through its screens: entries (with the NF-e import), exit (quotes and
''' sales), write-off notices, label models and barcode labels, purchase quotes, loans, file import.
''' </summary>
Partial Public Class EstoqueTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own Dialogos,
    ''' whose timer starts answering windows as soon as it is constructed.
    ''' </summary>
    Private ReadOnly Dlg As New Dialogos
    ''' <summary>
    ''' Every form opened through Abre is kept here so that Dispose can release it after the test,
    ''' whether or not the test closed it.
    ''' </summary>
    Private ReadOnly Telas As New List(Of Form)

    ''' <summary>
    ''' The pt-BR culture applies to the test thread, where the screens run, so they parse and show
    ''' numbers in that culture. That is why SQL literals below go through InvariantCulture, and why
    ''' the database asserts compare text in the database's own format.
    ''' </summary>
    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
    End Sub

    ''' <summary>
    ''' Forms go first, then Dlg, which stops its timer so it no longer polls windows from a
    ''' finished test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Telas
            f.Dispose()
        Next
        Dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Answers what the screens open while a test runs: each message box with Resposta (its text kept
    ''' in Textos), any other modal window closed once it has been up for a moment.
    ''' </summary>
    Private Class Dialogos
        Implements IDisposable
        ''' <summary>
        ''' Texts pile up for the whole test. A test that wants to check only a later step clears
        ''' the list first.
        ''' </summary>
        Public ReadOnly Textos As New List(Of String)
        Public Resposta As DialogResult = DialogResult.Yes
        ''' <summary>What the user does in a window of this type when it opens (instead of closing it).</summary>
        Public ReadOnly AoAbrir As New Dictionary(Of String, Action(Of Form))
        ''' <summary>
        ''' Counts the ticks during which each modal form other than a message box has been seen.
        ''' Entries are never removed, so a count only grows.
        ''' </summary>
        Private ReadOnly Vistas As New Dictionary(Of Form, Integer)
        ''' <summary>
        ''' A WinForms timer ticks on the UI thread only while messages are pumped, that is, inside
        ''' a modal loop or Application.DoEvents. This is what lets it answer a box that a clicked
        ''' button is still waiting on.
        ''' </summary>
        Private WithEvents Relogio As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            ' The snapshot from ToList is needed because closing a form changes
            ' Application.OpenForms while the loop runs.
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not f.Modal Then Continue For
                If f.GetType.Name = "MessageBoxForm" Then
                    Textos.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    ' Setting DialogResult on a modal form ends its ShowDialog with that value, so
                    ' the screen's code continues as if the user had answered.
                    f.DialogResult = Resposta
                Else
                    Vistas(f) = If(Vistas.ContainsKey(f), Vistas(f), 0) + 1
                    ' Posted, so that the timer is free to answer the message boxes the action opens.
                    If AoAbrir.ContainsKey(f.Name) And Vistas(f) = 2 Then f.BeginInvoke(AoAbrir(f.Name), f)
                    ' At 50 ms per tick, a form without an action is closed after 41 ticks, about
                    ' two seconds. A form with an action is never closed here, so its action must
                    ' close it.
                    If Vistas(f) > 40 And Not AoAbrir.ContainsKey(f.Name) Then f.Close()
                End If
            Next
        End Sub

        Public Function Contem(ByVal pTrecho As String) As Boolean
            Return Textos.Any(Function(t) t.Contains(pTrecho))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Show raises Load before returning, and DoEvents then handles the messages that opening
    ''' posted, so the form is ready for C, Digita and Clica. pTag is the only input passed in
    ''' before Load.
    ''' </summary>
    Private Function Abre(Of T As {Form, New})(Optional ByVal pTag As String = "") As T
        Dim f As New T
        f.Tag = pTag
        Telas.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function C(Of T As Control)(ByVal f As Form, ByVal pNome As String) As T
        ' Find with True searches nested containers, so fields inside panels or tabs are found.
        ' When several controls match, the first is used; when none does, indexing (0) throws.
        Return CType(f.Controls.Find(pNome, True)(0), T)
    End Function

    ''' <summary>Types pTexto into field pNome and leaves it for pProximo, as the Tab key would.</summary>
    Private Shared Sub Digita(ByVal f As Form, ByVal pNome As String, ByVal pTexto As String, ByVal pProximo As String)
        ' Focusing the field first and then moving the focus away raises its Leave handling, as
        ' real typing followed by Tab would. Code tied to leaving the field sees the new text.
        C(Of Control)(f, pNome).Focus()
        C(Of Control)(f, pNome).Text = pTexto
        C(Of Control)(f, pProximo).Focus()
        Application.DoEvents()
    End Sub

    Private Shared Sub Clica(ByVal f As Form, ByVal pNome As String)
        C(Of Button)(f, pNome).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Sub Escolhe(ByVal f As Form, ByVal pCombo As String, ByVal pItem As String)
        Dim vCombo As ComboBox = C(Of ComboBox)(f, pCombo)
        ' IndexOf gives -1 for an item that is not in the list, which clears the selection instead
        ' of failing.
        vCombo.SelectedIndex = vCombo.Items.IndexOf(pItem)
    End Sub

    Private Shared Function Unico(ByVal pPrefixo As String) As String
        ' Eight uppercase hex characters of a new GUID, for example "MOUSE 3F2A9C1B". They keep
        ' each run's rows apart, so the lookups by description find just that row.
        Return pPrefixo & " " & Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
    End Function

    ''' <summary>
    ''' The new row's key is read back as the table's largest key right after the insert.
    ''' </summary>
    Private Shared Function Inserir(ByVal pSQL As String, ByVal pTabela As String, ByVal pChave As String) As Integer
        Executar(pSQL)
        Return CInt(Valor("select max(" & pChave & ") from cat." & pTabela))
    End Function

    ''' <summary>
    ''' A new unit row is inserted on each call and used as both the sale and the purchase unit. The
    ''' cost is fixed at 5. Decimals are written invariant, so 19.9 becomes "19.9" and not the pt-BR
    ''' "19,9" that would split the SQL values.
    ''' </summary>
    Private Shared Function NovoProduto(ByVal pDescricao As String, ByVal pEstoque As Decimal, ByVal pPreco As Decimal) As Integer
        Dim vUnidade As Integer = Inserir("insert into cat.tbunidades (descricao, sigla, fracionado, casasdecimais) values ('UNIDADE', 'UN', 1, 2)", "tbunidades", "codunidade")
        Return Inserir("insert into cat.tbprodutos (descricao, descricaoamp, statusproduto, qtdestoqueatual, precocusto, precodevenda, undvenda, undcompra, tipoproduto) values ('" &
                       pDescricao & "', '" & pDescricao & "', '1', " & pEstoque.ToString(CultureInfo.InvariantCulture) & ", 5, " &
                       pPreco.ToString(CultureInfo.InvariantCulture) & ", " & vUnidade & ", " & vUnidade & ", 0)", "tbprodutos", "codproduto")
    End Function

    Private Shared Function NovoFornecedor(ByVal pNome As String) As Integer
        Return Inserir("insert into cat.tbfornecedores (nomerazao, cnpj, transportadora) values ('" & pNome & "', '11222333000181', 0)", "tbfornecedores", "codfornecedor")
    End Function

    Private Shared Function NovoCliente(ByVal pNome As String) As Integer
        Return Inserir("insert into cat.tbclientes (nomerazao, naturezajuridica, status) values ('" & pNome & "', '2', '1')", "tbclientes", "codcliente")
    End Function

    Private Shared Function ArquivoDeTeste(ByVal pNome As String) As String
        Dim vPasta As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the output folder to the first ancestor that holds the file. If no
        ' ancestor has it, Parent becomes Nothing at the root and the loop throws.
        Do Until IO.File.Exists(IO.Path.Combine(vPasta.FullName, pNome))
            vPasta = vPasta.Parent
        Loop
        Return IO.Path.Combine(vPasta.FullName, pNome)
    End Function

    ''' <summary>A workbook (.xlsx) of one sheet "Plan1": the first row holds the column names, strings inline.</summary>
    Private Shared Sub GravaPlanilha(ByVal pArquivo As String, ByVal pLinhas As Object()())
        ' Cells carry no reference, so their column is their order in the row. A shorter row just
        ' has fewer cells. Non-string values are written invariant, for example 19.9 as "19.9" and
        ' 12 as "12".
        Dim vCelulas = String.Concat(pLinhas.Select(Function(l) "<row>" & String.Concat(l.Select(Function(v) If(TypeOf v Is String,
            "<c t=""inlineStr""><is><t>" & CStr(v) & "</t></is></c>", "<c><v>" & Convert.ToString(v, CultureInfo.InvariantCulture) & "</v></c>"))) & "</row>"))
        ' File.Delete does nothing when the file is missing. A file left by an earlier run is
        ' replaced.
        IO.File.Delete(pArquivo)
        ' Disposing the archive writes the zip directory and closes the file stream. The three
        ' entries are the workbook, its relationship to the sheet, and the sheet holding the rows.
        Using vZip As New IO.Compression.ZipArchive(IO.File.Create(pArquivo), IO.Compression.ZipArchiveMode.Create)
            For Each vParte As String() In {({"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Plan1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"}),
                                             ({"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"}),
                                             ({"xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & vCelulas & "</sheetData></worksheet>"})}
                Using vEscrita As New IO.StreamWriter(vZip.CreateEntry(vParte(0)).Open())
                    vEscrita.Write(vParte(1))
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Importacao_de_planilha_grava_os_produtos()
        Dim vPlanilha As String = IO.Path.Combine(IO.Path.GetTempPath(), "produtos-teste.xlsx")
        Dim vCabo As String = Unico("CABO USB"), vMouse As String = Unico("MOUSE")
        ' Of the optional columns the sheet has two; the mouse's minimum stock is not a number.
        GravaPlanilha(vPlanilha, {({"Descricao", "unidade", "fabricante", "modelo", "estoque", "preco_venda", "grupo", "subgrupo", "departamento", "estoque_min", "codigodebarras"}),
                                  ({vCabo, "UND", "MULTILASER", "USB-C", 12, 19.9, "ACESSORIOS", "CABOS", "INFORMATICA", 3, "7890000000017"}),
                                  ({vMouse, "UND", "LOGITECH", "M90", 5, 49.5, "ACESSORIOS", "PERIFERICOS", "INFORMATICA", "DOIS", "7890000000024"})})
        Dim f As frmImporta = Abre(Of frmImporta)()
        ' Index 3 is the import type whose results the asserts below look for in cat.tbproducts.
        C(Of ComboBox)(f, "cbotipo").SelectedIndex = 3
        ' What choosing the spreadsheet in the file dialog (Button1) leaves on the form.
        C(Of TextBox)(f, "txtNomeArquivo").Text = vPlanilha
        ' Sets, by reflection, the non-public extension and connection texts that the file dialog
        ' path would have stored.
        For Each vCampo As String() In {({"extensao", ".xlsx"}), ({"strversao", "Excel 8.0; OLE DB Services= -1;"}), ({"vConexao", "Provider=Microsoft.Jet.OLEDB.4.0;"})}
            GetType(frmImporta).GetField(vCampo(0), BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, vCampo(1))
        Next
        Clica(f, "cmdOK")
        ' The failure message joins every box text, so an import error appears in the test output.
        Assert.False(Dlg.Contem("Erro: "), String.Join(" | ", Dlg.Textos))
        Assert.True(Dlg.Contem("Fim da operação"))
        ' The decimal columns come back with four places, so 12 becomes "12.0000" and 19.9 becomes
        ' "19.9000". The joins pass only if the import linked the product to a manufacturer and a
        ' model row.
        Assert.Equal("12.0000 19.9000 MULTILASER USB-C", CStr(Valor("select concat(p.qtdestoqueatual, ' ', p.precodevenda, ' ', f.nomefabricante, ' ', m.descricao) from cat.tbprodutos p " &
            "join cat.tbfabricante f on f.codfabricante = p.codfabricante join cat.tbmarcamodelo m on m.codmarcamodelo = p.codmarcamodelo where p.descricao = '" & vCabo & "'")))
        Assert.Equal("5.0000 49.5000", CStr(Valor("select concat(qtdestoqueatual, ' ', precodevenda) from cat.tbprodutos where descricao = '" & vMouse & "'")))
        ' The mouse's "DOIS" is stored as minimum stock 0, while the cable's 3 is kept. The cast
        ' to signed drops the decimal places, so 3.0000 reads "3".
        Assert.Equal({"3 7890000000017", "0 7890000000024"}, {vCabo, vMouse}.Select(Function(d) CStr(Valor("select concat(cast(qtdestoqueminimo as signed), ' ', codigodebarras) from cat.tbprodutos where descricao = '" & d & "'"))))

        ' A file name typed in the box (no file dialog, so no extension kept) is read too; a product already there is updated, not added again.
        Dlg.Textos.Clear()
        Dim g As frmImporta = Abre(Of frmImporta)()
        ' This form gets none of the reflected fields, so only the typed file name guides the
        ' import.
        C(Of ComboBox)(g, "cbotipo").SelectedIndex = 3
        C(Of TextBox)(g, "txtNomeArquivo").Text = vPlanilha
        Clica(g, "cmdOK")
        Assert.False(Dlg.Contem("Erro: "), String.Join(" | ", Dlg.Textos))
        ' Exactly one row with this description after two imports shows that the second import
        ' updated the product.
        Assert.Equal(1, CInt(Valor("select count(*) from cat.tbprodutos where descricao = '" & vCabo & "'")))
    End Sub

    <Fact>
    Public Sub Importacao_de_planilha_grava_os_modelos_com_e_sem_marca()
        Dim vPlanilha As String = IO.Path.Combine(IO.Path.GetTempPath(), "modelos-teste.xlsx")
        Dim vComMarca As String = Unico("TV 32"), vSemMarca As String = Unico("TV 40")
        ' The third row has no Marca cell at all.
        GravaPlanilha(vPlanilha, {({"Modelo", "Marca"}), ({vComMarca, Unico("SEMP")}), ({vSemMarca})})
        Dim f As frmImporta = Abre(Of frmImporta)()
        C(Of ComboBox)(f, "cbotipo").SelectedIndex = 0
        C(Of TextBox)(f, "txtNomeArquivo").Text = vPlanilha
        Clica(f, "cmdOK")
        Assert.False(Dlg.Contem("Erro: "), String.Join(" | ", Dlg.Textos))
        ' The comparison comes back as 1 when the model was linked to a manufacturer and 0 when
        ' not: linked for the row with a brand, unlinked for the one without.
        Assert.Equal({1, 0}, {vComMarca, vSemMarca}.Select(Function(d) CInt(Valor("select codfabricante > 0 from cat.tbmarcamodelo where descricao = '" & d & "'"))))
    End Sub

    <Fact>
    Public Sub Importacao_de_planilha_grava_os_clientes_com_seus_contatos()
        Dim vPlanilha As String = IO.Path.Combine(IO.Path.GetTempPath(), "clientes-teste.xlsx")
        Dim vNome As String = Unico("PADARIA")
        Dim f As frmImporta = Abre(Of frmImporta)()
        ' Index 2 is the client import, and choosing it fills lblDetalhe with that type's column
        ' list.
        C(Of ComboBox)(f, "cbotipo").SelectedIndex = 2
        ' The sheet's columns are named as the form's help text names them.
        GravaPlanilha(vPlanilha, {C(Of Label)(f, "lblDetalhe").Text.Split(vbCr).Last.Split({", "}, StringSplitOptions.None),
                                  ({vNome, "PAO QUENTE", "", "11222333000181", "", "", "1133334444", "", "11988887777", "15/03/1980", "F", "padaria@exemplo.com", "01310-100",
                                    "CENTRO", "RUA DAS FLORES", "100", "", "SP", "SAO PAULO", 1500, "MARIA SOUZA", "GERENTE", "COMPRAS", "11977776666", "maria@exemplo.com"})})
        C(Of TextBox)(f, "txtNomeArquivo").Text = vPlanilha
        Clica(f, "cmdOK")
        Assert.False(Dlg.Contem("Erro: "), String.Join(" | ", Dlg.Textos))
        ' The CNPJ and city columns prove the row's values landed in their named fields and were
        ' not shifted.
        Assert.Equal("11222333000181 SAO PAULO", CStr(Valor("select concat(cnpj, ' ', cidadec) from cat.tbclientes where nomerazao = '" & vNome & "'")))
        Assert.Equal("MARIA SOUZA 11977776666 GERENTE COMPRAS maria@exemplo.com", CStr(Valor("select concat(c.nomecontato, ' ', c.telefone, ' ', c.cargo, ' ', c.departamento, ' ', c.email) " &
            "from cat.tbclientecontatos c join cat.tbclientes k on k.codcliente = c.codcliente where k.nomerazao = '" & vNome & "'")))
    End Sub

End Class
