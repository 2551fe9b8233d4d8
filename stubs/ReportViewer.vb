' Stand-in for Microsoft.Reporting.WinForms (the ReportViewer control, its LocalReport and their
' kin) and for PrintReportSample.ReportPrintDocument (prints a LocalReport): the report renderer
' can't be had here. No .rdlc layout is read. The viewer keeps what the code sets (report path, data
' sources, parameters, page settings) and RefreshReport shows, inside the viewer, the parameters
' and a grid of rows for each data source, so a user sees the data the report was given. Render
' ("PDF") and printing (the viewer's Imprimir button, as the toolbar's print) give the same data as
' plain text lines.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text

Namespace Microsoft.Reporting.WinForms

    Public Enum ProcessingMode
        Local
        Remote
    End Enum

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New(name As String, dataSourceValue As Object)
            Me.Name = name
            Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public Property Value As String
        Public Property Visible As Boolean

        Public Sub New(name As String, value As String, visible As Boolean)
            Me.Name = name
            Me.Value = value
            Me.Visible = visible
        End Sub
    End Class

    Public Class Warning
    End Class

    Public Class SubreportProcessingEventArgs
        Inherits EventArgs
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Public Property ReportPath As String = ""
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        ''' <summary>The parameters set so far, value by name.</summary>
        Public ReadOnly Property Parameters As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>What the SubreportProcessing handlers gave at the last refresh, render or print.</summary>
        Public ReadOnly Property SubreportDataSources As New List(Of ReportDataSource)

        Public Event SubreportProcessing(sender As Object, e As SubreportProcessingEventArgs)

        Public Sub SetParameters(parameter As ReportParameter)
            Parameters(parameter.Name) = parameter.Value
        End Sub

        ''' <summary>Raises SubreportProcessing once, as the one subreport of the layout would.</summary>
        Friend Sub ProcessarSubrelatorios()
            Dim e As New SubreportProcessingEventArgs
            RaiseEvent SubreportProcessing(Me, e)
            SubreportDataSources.Clear()
            SubreportDataSources.AddRange(e.DataSources)
        End Sub

        Friend Function Linhas() As List(Of String)
            ProcessarSubrelatorios()
            Dim lst As New List(Of String) From {Path.GetFileName(ReportPath.Replace("\", "/"))}
            For Each p In Parameters
                lst.Add(p.Key & ": " & p.Value)
            Next
            For Each ds In DataSources.Concat(SubreportDataSources)
                lst.Add("")
                lst.Add(ds.Name)
                Dim t = TryCast(ds.Value, DataTable)
                If t Is Nothing Then Continue For
                lst.Add(String.Join(vbTab, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each r As DataRow In t.Rows
                    lst.Add(String.Join(vbTab, r.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            Next
            Return lst
        End Function

        ''' <summary>Any format gives a PDF file of the text lines, about 60 lines a page.</summary>
        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            mimeType = "application/pdf" : encoding = "" : fileNameExtension = "pdf"
            streams = New String() {} : warnings = New Warning() {}
            Dim latin1 = System.Text.Encoding.GetEncoding(28591)
            Dim texto = Linhas()
            Dim paginas = Math.Max(1, CInt(Math.Ceiling(texto.Count / 60)))
            Dim objs As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            Dim kids As New StringBuilder
            For p = 0 To paginas - 1
                Dim txt As New StringBuilder("BT /F1 9 Tf 30 810 Td 12 TL")
                For Each l In texto.Skip(p * 60).Take(60)
                    txt.Append(" (" & l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)").Replace(vbTab, "  ").Replace(vbCr, " ").Replace(vbLf, " ") & ") '")
                Next
                txt.Append(" ET")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (objs.Count + 2) & " 0 R >>")
                kids.Append(objs.Count & " 0 R ")
                objs.Add("<< /Length " & latin1.GetByteCount(txt.ToString) & " >>" & vbLf & "stream" & vbLf & txt.ToString & vbLf & "endstream")
            Next
            objs(1) = "<< /Type /Pages /Kids [" & kids.ToString & "] /Count " & paginas & " >>"
            Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i = 0 To objs.Count - 1
                offsets.Add(latin1.GetByteCount(pdf.ToString))
                pdf.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref = latin1.GetByteCount(pdf.ToString)
            pdf.Append("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offsets
                pdf.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            pdf.Append("trailer << /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF")
            Return latin1.GetBytes(pdf.ToString)
        End Function
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Public Property ProcessingMode As ProcessingMode
        Public Property DocumentMapCollapsed As Boolean
        Public Property LocalReport As New LocalReport
        Public Property PrinterSettings As New PrinterSettings
        Private WithEvents btnImprimir As New Button With {.Text = "Imprimir", .Location = New Point(4, 4), .AutoSize = True}

        Public Sub New()
            AutoScroll = True
            BackColor = Color.White
            Controls.Add(btnImprimir)
        End Sub

        ''' <summary>Shows the report's name, its parameters and one grid per data source.</summary>
        Public Sub RefreshReport()
            Clear()
            Dim y = btnImprimir.Bottom + 4
            Dim texto As New Label With {.AutoSize = True, .Location = New Point(4, y),
                .Text = String.Join(vbCrLf, LocalReport.Linhas().Take(LocalReport.Parameters.Count + 1))}
            Controls.Add(texto)
            y += texto.PreferredHeight + 8
            For Each ds In LocalReport.DataSources.Concat(LocalReport.SubreportDataSources)
                Dim t = TryCast(ds.Value, DataTable)
                Dim n = If(t Is Nothing, 0, t.Rows.Count)
                Controls.Add(New Label With {.AutoSize = True, .Location = New Point(4, y), .Font = New Font(Font, FontStyle.Bold),
                    .Text = ds.Name & " (" & n & ")"})
                y += 20
                Dim grade As New DataGridView With {.Location = New Point(4, y), .Width = Math.Max(200, ClientSize.Width - 8),
                    .Height = 44 + Math.Min(Math.Max(n, 1), 15) * 22, .ReadOnly = True, .AllowUserToAddRows = False,
                    .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right, .DataSource = ds.Value}
                Controls.Add(grade)
                y += grade.Height + 8
            Next
        End Sub

        Public Sub Clear()
            For Each c As Control In Controls.Cast(Of Control).ToList
                If c IsNot btnImprimir Then c.Dispose()
            Next
        End Sub

        ''' <summary>The toolbar's print: the print dialog, then the report on the printer chosen there.</summary>
        Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
            Using documento As New PrintReportSample.ReportPrintDocument(LocalReport, ""), dialogo As New PrintDialog With {.Document = documento}
                If dialogo.ShowDialog(Me) = DialogResult.OK Then documento.Print()
            End Using
        End Sub

        Public Sub Reset()
            Clear()
            LocalReport = New LocalReport
            ProcessingMode = ProcessingMode.Local
        End Sub

        Public Sub ResetPageSettings()
            PrinterSettings = New PrinterSettings
        End Sub
    End Class

End Namespace

Namespace PrintReportSample

    ''' <summary>
    ''' Prints the report's text lines (as LocalReport.Render gives them) on the named printer, or
    ''' the default one for "". Each print is also kept in Printed (printer name, text); with no
    ''' printer installed that is all it does.
    ''' </summary>
    Public Class ReportPrintDocument
        Inherits PrintDocument

        Public Shared ReadOnly Property Printed As New List(Of KeyValuePair(Of String, String))
        Private ReadOnly impressora As String
        Private ReadOnly linhas As List(Of String)
        Private proxima As Integer

        Public Sub New(report As Microsoft.Reporting.WinForms.LocalReport, printerName As String)
            ' A value's line breaks (the help's text) give lines of their own.
            linhas = report.Linhas().SelectMany(Function(l) l.Split({vbCrLf, vbLf}, StringSplitOptions.None)).ToList()
            impressora = printerName
        End Sub

        Public Shadows Sub Print()
            Printed.Add(New KeyValuePair(Of String, String)(impressora, String.Join(vbCrLf, linhas)))
            If PrinterSettings.InstalledPrinters.Count = 0 Then Exit Sub
            If impressora <> "" Then PrinterSettings.PrinterName = impressora
            MyBase.Print()
        End Sub

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            proxima = 0
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            ' In points Mono measures and places a string as it draws it; in the page's hundredths of
            ' an inch it measured smaller and placed x and y as points. The margins come in hundredths.
            e.Graphics.PageUnit = GraphicsUnit.Point
            Dim margens As New RectangleF(e.MarginBounds.Left * 0.72F, e.MarginBounds.Top * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
            Using fonte As New Font("Courier New", 8)
                Dim y As Single = margens.Top
                While proxima < linhas.Count
                    ' A line longer than the margins' width wraps within it, and y moves down by the height drawn.
                    Dim texto As String = linhas(proxima).Replace(vbTab, "  ")
                    Dim alto As Single = Math.Max(fonte.GetHeight(e.Graphics), e.Graphics.MeasureString(texto, fonte, CInt(margens.Width)).Height)
                    If y + alto > margens.Bottom Then Exit While
                    e.Graphics.DrawString(texto, fonte, Brushes.Black, New RectangleF(margens.Left, y, margens.Width, alto))
                    y += alto
                    proxima += 1
                End While
            End Using
            e.HasMorePages = proxima < linhas.Count
        End Sub
    End Class

End Namespace
