' Stand-in for System.Data.OleDb over the Jet OLE DB provider (a Windows DLL; Mono's OleDb throws
' "OleDb is not implemented"), for the members frmImporta calls. It reads the workbook named by the
' connection string's Data Source (.xls or .xlsx) through the ExcelDataReader package. As with Jet,
' the first row gives the column names unless the string says HDR=NO (then F1, F2, ...).
' Compiled into src/MileRo.vbproj, where this class is taken before the one of System.Data.
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    Public Enum OleDbSchemaGuid
        Tables
    End Enum

    Public Class OleDbConnection
        Private ReadOnly Conexao As String
        Private ReadOnly Planilhas As New DataSet

        Public Sub New(ByVal pConexao As String)
            Conexao = pConexao
        End Sub

        ''' <summary>Reads every sheet of the workbook, each into a table named after it.</summary>
        Public Sub Open()
            Dim vArquivo As String = Regex.Match(Conexao, "data source\s*=\s*([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim
            Dim vCabecalho As Boolean = Not Regex.IsMatch(Conexao, "HDR\s*=\s*NO", RegexOptions.IgnoreCase)
            Planilhas.Tables.Clear()
            Using vFluxo = IO.File.OpenRead(vArquivo), vLeitor = ExcelReaderFactory.CreateReader(vFluxo)
                Do
                    Dim vTabela = Planilhas.Tables.Add(vLeitor.Name & "$")
                    Do While vLeitor.Read()
                        If vTabela.Columns.Count = 0 Then
                            For c As Integer = 0 To vLeitor.FieldCount - 1
                                vTabela.Columns.Add(If(vCabecalho AndAlso vLeitor.GetValue(c) IsNot Nothing, vLeitor.GetValue(c).ToString, "F" & (c + 1)), GetType(Object))
                            Next
                            If vCabecalho Then Continue Do
                        End If
                        Dim vValores(vLeitor.FieldCount - 1) As Object
                        For c As Integer = 0 To vLeitor.FieldCount - 1
                            vValores(c) = If(vLeitor.GetValue(c), DBNull.Value)
                        Next
                        vTabela.Rows.Add(vValores)
                    Loop
                Loop While vLeitor.NextResult()
            End Using
        End Sub

        Public Sub Close()
        End Sub

        Public Sub Dispose()
        End Sub

        ''' <summary>The sheets as TABLE_NAME rows ("Plan1$"), in the workbook's order.</summary>
        Public Function GetOleDbSchemaTable(ByVal pSchema As OleDbSchemaGuid, ByVal pRestricoes As Object()) As DataTable
            Dim vSchema As New DataTable
            vSchema.Columns.Add("TABLE_NAME")
            For Each vTabela As DataTable In Planilhas.Tables
                vSchema.Rows.Add(vTabela.TableName)
            Next
            Return vSchema
        End Function

        Friend Function Planilha(ByVal pNome As String) As DataTable
            Return Planilhas.Tables(pNome)
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Comando As String
        Private ReadOnly Conexao As OleDbConnection

        Public Sub New(ByVal pComando As String, ByVal pConexao As OleDbConnection)
            Comando = pComando
            Conexao = pConexao
        End Sub

        ''' <summary>"select * from [Plan1$]": the sheet's rows, as the table "Table" of the DataSet.</summary>
        Public Function Fill(ByVal pDados As DataSet) As Integer
            Dim vTabela = Conexao.Planilha(Regex.Match(Comando, "\[([^\]]*)\]").Groups(1).Value).Copy()
            vTabela.TableName = "Table"
            pDados.Tables.Add(vTabela)
            Return vTabela.Rows.Count
        End Function

        Public Sub Dispose()
        End Sub
    End Class

End Namespace
