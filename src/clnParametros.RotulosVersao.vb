' Loads settings from the cat.tbparametros table into this class's members. buscarRotulosCamposOS
' reads six label columns from the row whose idparametro is 1, and BuscarVersao reads the system
' and database version columns from the row where a given column equals a given value. Both
' methods build a SELECT string, run it through a new clsDados with RetornarDataSet, store the row
' count in NumRegistros, and copy only the non-null columns of the first row. Members whose column
' is null, or whose query returns no rows, keep their previous values, so NumRegistros shows
' whether anything was read.
Partial Public Class clnParametros
    Public Sub buscarRotulosCamposOS()
        Dim QuerySelect As String

        '===========================================
        'MONTANDO OS COMANDOS SELECT
        'TbParametros
        QuerySelect = "Select rotulo01, rotulo02, rotulo03, rotulo04, rotulo05, rotulo06 From cat.tbparametros where idparametro = 1"

        QuerySelect = Replace(QuerySelect, "''", "'")
        '===========================================

        Dim ds As DataSet
        Dim dta As clsDados
        '===========================================
        dta = New clsDados
        ' Only the first table of the returned DataSet is read, and it must exist or the next line
        ' throws.
        ds = dta.RetornarDataSet(QuerySelect)

        'Retornando o Numero de Registros
        NumRegistros = ds.Tables(0).Rows.Count()

        'Definindo os Valores da Classe
        If NumRegistros > 0 Then 'Se Existe Registro
            ' Each column is copied only when it is not DBNull, because CStr on DBNull throws; a
            ' null column leaves its member unchanged.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("rotulo01")) Then
                rotulo01 = CStr(ds.Tables(0).Rows(0).Item("rotulo01"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("rotulo02")) Then
                rotulo02 = CStr(ds.Tables(0).Rows(0).Item("rotulo02"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("rotulo03")) Then
                rotulo03 = CStr(ds.Tables(0).Rows(0).Item("rotulo03"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("rotulo04")) Then
                rotulo04 = CStr(ds.Tables(0).Rows(0).Item("rotulo04"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("rotulo05")) Then
                rotulo05 = CStr(ds.Tables(0).Rows(0).Item("rotulo05"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("rotulo06")) Then
                rotulo06 = CStr(ds.Tables(0).Rows(0).Item("rotulo06"))
            End If
        End If
        ds.Dispose()
    End Sub


    'Logica
    Public Sub BuscarVersao(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim QuerySelect As String

        '===========================================
        'MONTANDO OS COMANDOS SELECT
        'TbParametros
        QuerySelect = "Select versaosistema, versaobanco From cat.tbparametros Where " & Campo & "='" & Replace(CStr(ValorAProcurar & ""), "'", "''") & "'"

        '===========================================
        Dim ds As DataSet
        Dim dta As clsDados
        '===========================================

        dta = New clsDados
        ds = dta.RetornarDataSet(QuerySelect)

        'Retornando o Numero de Registros
        NumRegistros = ds.Tables(0).Rows.Count()

        'Definindo os Valores da Classe
        If NumRegistros > 0 Then 'Se Existe Registro
            ' If several rows match, only the first row's versions are kept.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("versaosistema")) Then
                versaosistema = CStr(ds.Tables(0).Rows(0).Item("versaosistema"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("versaobanco")) Then
                versaobanco = CStr(ds.Tables(0).Rows(0).Item("versaobanco"))
            End If
        End If
    End Sub

End Class
