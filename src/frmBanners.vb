' Shows a promotional banner in an embedded browser, picked from a promotions database, and opens
' the offer's purchase page when the banner or the button is clicked. On load the form positions
' itself, looks up the customer's branch into vramo, then picks a random active promotion and
' navigates to its banner. The fields vramo, vlinkCompra and vidpromocao carry that choice from
' the lookup to the click handler. Each database method points the shared strConexao at the
' promotions database and restores the previous value afterwards.
Imports System.Text

Public Class frmBanners
    Dim vramo As String = "TODOS"
    Dim vlink As String = ""
    Dim vlinkCompra As String = ""
    Dim vidpromocao As Integer = 0
    Dim vpsw As String = UnEncryptStr("ÚÁæÆÉ¼²È¼´Ì", "CAT")

    Private Sub frmBanners_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lWidth As Integer
        Dim lHeight As Integer

        ' Centers the form horizontally in the main window, e.g. widths 1000 and 400 give x = 300.
        ' It then sits above the status strip by twice its height less 20, e.g. strip at 700 and
        ' height 150 give y = 420.
        lWidth = CInt((MDIMenuPrinMileRo.Width - Me.Width) / 2)

        lHeight = MDIMenuPrinMileRo.StatusStrip.Location.Y - ((Me.Height * 2) - 20)

        Me.Location = New Point(lWidth, lHeight)
        modMileRo.ConfigForm(Me)
        ' The branch must be known before abreLink queries for a promotion.
        retornaRamo()
        abreLink()
    End Sub

    Private Sub abreLink()
        vlink = retornaLinkBanner()

        WebBrowser1.Navigate(vlink)
        WebBrowser1.ScrollBarsEnabled = False

    End Sub

    Private Sub btnIr_Click(sender As Object, e As EventArgs) Handles btnIr.Click
        ' retornaLinkBanner clears vlinkCompra first, so a failed or empty lookup makes the click
        ' do nothing.
        If vlinkCompra <> "" Then
            Dim AUXConex As String = strConexao

            strConexao = "server=" & vIPServer & ";User Id=promouser;password=" & UnEncryptStr("ÚÁæÆÉ¼²È¼´Ì", "CAT") & ";Persist Security Info=True;database=promodb;port=" & vPortaBase

            Dim sQuery As New StringBuilder

            Try
                Dim vDados As New clsDados

                Dim vHoraAtual As DateTime = Now
                ' Logs the click. Any error is swallowed, so the purchase page still opens and the
                ' connection string below is always restored.
                vDados.ExecutarComando("insert into tbpromocoesclick (data, horario, cliente, ramo, email, idpromocao) values (" & FormatoDataSql(DateTime.Today) & ", '" & vHoraAtual.ToShortTimeString & "', '" & vNomeRazao.Replace("'", " ") & "', '" & SqlTexto(vramo) & "', '" & SqlTexto(vemailEmp) & "', " & vidpromocao & ");")

            Catch ex As Exception

            End Try
            strConexao = AUXConex

            Dim uriCompra As Uri = Nothing
            ' Only absolute http or https links are handed to the shell. Any other scheme, or
            ' relative text, is ignored.
            If Uri.TryCreate(vlinkCompra, UriKind.Absolute, uriCompra) AndAlso (uriCompra.Scheme = Uri.UriSchemeHttp OrElse uriCompra.Scheme = Uri.UriSchemeHttps) Then
                Process.Start(uriCompra.AbsoluteUri)
            End If
        End If
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Me.Close()
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim ahd As HtmlDocument = WebBrowser1.Document
        ' Hooking the page body is what makes a click on the banner itself act like the button.
        ' Each navigation loads a new document, so the hook is attached again here.
        AddHandler ahd.Body.MouseDown, AddressOf WebBrowser1_MouseDown
    End Sub

    Private Sub WebBrowser1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)

        If (e.MouseButtonsPressed = Windows.Forms.MouseButtons.Left) Then

            btnIr_Click(sender, e)

        Else
        End If

    End Sub

    Private Function retornaLinkBanner() As String
        ' This default stays in use if the query fails or returns no row.
        Dim vLinkBan As String = "https://banners.example/images/banners/banners_cat.html"
        Dim AUXConex As String = strConexao

        strConexao = "server=" & vIPServer & ";User Id=promouser;password=" & UnEncryptStr("ÚÁæÆÉ¼²È¼´Ì", "CAT") & ";Persist Security Info=True;database=promodb;port=" & vPortaBase

        Dim sQuery As New StringBuilder

        Try
            Dim vResult As String = sQuery.ToString
            Dim ds As DataSet
            Dim vDados As New clsDados
            ' Clears the previous promotion so that a refresh which finds nothing does not reuse a
            ' stale id or purchase link.
            vidpromocao = 0
            vlinkCompra = ""

            If vMostrarSoLinksCat = False Then
                ds = vDados.RetornarDataSet("select nome, ramo from tbregistrocat where nome = '" & SqlTexto(vNomeRazao) & "' group by nome, ramo order by idregistrocat desc limit 1;")
                If ds.Tables(0).Rows.Count > 0 Then
                    vramo = ds.Tables(0).Rows(0)("ramo")
                    ' The "other" registration option is treated as all branches.
                    If vramo = "99 - OUTRO (INFORMAR NA MENSAGEM)" Then vramo = "TODOS"
                End If
                ' Picks one random active promotion (no end date, system 1) for the customer's
                ' branch or for all branches.
                ds = vDados.RetornarDataSet("select link_banner, link_desc_oferta, link_compra, idpromocao from tbpromocoes where (ramo = '" & SqlTexto(vramo) & "' or ramo = 'TODOS' ) and id_sistema = 1 and datafinal is null order by rand() limit 1;")
            Else
                ' The SINGLE edition is offered both Cat Single and Cat Pro promotions, while
                ' other editions get Cat Pro only.
                If versaoComercial() <> "SINGLE" Then
                    ds = vDados.RetornarDataSet("select link_banner, link_desc_oferta, link_compra, idpromocao from tbpromocoes where descricao like '%Cat Pro%' and id_sistema = 1 and datafinal is null order by rand() limit 1;")
                Else
                    ds = vDados.RetornarDataSet("select link_banner, link_desc_oferta, link_compra, idpromocao from tbpromocoes where (descricao like '%Cat Single%' or descricao like '%Cat Pro%') and id_sistema = 1 and datafinal is null order by rand() limit 1;")
                End If
            End If

            If ds.Tables(0).Rows.Count > 0 Then
                vLinkBan = ds.Tables(0).Rows(0)("link_banner")
                vidpromocao = ds.Tables(0).Rows(0)("idpromocao")
                vlinkCompra = ds.Tables(0).Rows(0)("link_compra")
            End If

        Catch ex As Exception

        End Try

        strConexao = AUXConex

        Return vLinkBan
    End Function

    Private Sub retornaRamo()
        Dim AUXConex As String = strConexao

        strConexao = "server=" & vIPServer & ";User Id=promouser;password=" & UnEncryptStr("ÚÁæÆÉ¼²È¼´Ì", "CAT") & ";Persist Security Info=True;database=promodb;port=" & vPortaBase

        Dim sQuery As New StringBuilder
        ' Reset first so that a failed or empty lookup falls back to all branches.
        vramo = "TODOS"

        Try
            Dim vResult As String = sQuery.ToString
            Dim ds As DataSet
            Dim vDados As New clsDados
            vidpromocao = 0

            ' Takes the customer's most recent registration, by highest idregistrocat.
            ds = vDados.RetornarDataSet("select nome, ramo from tbregistrocat where nome = '" & SqlTexto(vNomeRazao) & "' group by nome, ramo order by idregistrocat desc limit 1;")
            If ds.Tables(0).Rows.Count > 0 Then
                vramo = ds.Tables(0).Rows(0)("ramo")
                If vramo = "99 - OUTRO (INFORMAR NA MENSAGEM)" Then vramo = "TODOS"
            End If

        Catch ex As Exception

        End Try

        strConexao = AUXConex

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click

        ' Picks a new random promotion; the branch is not looked up again.
        abreLink()

    End Sub

    Private Function SqlTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        ' Doubles backslashes and single quotes for a SQL literal, e.g. O'B\ becomes O''B\\.
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function
End Class
