''' <summary>
''' Maps rows of cat.tbimagens onto properties and builds literal SQL for each read, insert, update
''' and delete, handing it to clsDados. Each row is an image tied to an entity by the pair
''' entidade/identidade and placed by ordem. Reads fill the properties from the first matching row.
''' When vSGBD is 0, reads also export the stored PostgreSQL large object to a file under
''' vPathImagens and point arquivoimagem at that file. Writes take their values from the same
''' properties, and with vSGBD 0 they treat imagempadrao as a file path to pull in with lo_import.
''' Editar, salvaimagem and apagaimagem target mimagemid, so it must be set first, by a read or by
''' assigning imagemid.
''' </summary>
Public Class clnImagens
    Private mimagemid As Integer
    Private marquivoimagem As String
    ''' <summary>
    ''' Holds a file path to import when writing, but after a read with vSGBD 0 it holds the
    ''' imagempadrao column's value as text, not a path.
    ''' </summary>
    Private mimagempadrao As String
    Private mentidade As String
    Private midentidade As Integer
    Private mlegenda As String
    Private mmomento As Integer
    Private mordem As Integer

    ''' <summary>
    ''' Count of rows found by the last Buscar or BuscarPeloID that got as far as the query.
    ''' </summary>
    Private mNumRegistros As Double
    Property imagemid() As Integer
        Get
            Return mimagemid
        End Get
        Set(ByVal value As Integer)
            mimagemid = value
        End Set
    End Property

    Property arquivoimagem() As String
        Get
            Return marquivoimagem
        End Get
        Set(ByVal value As String)
            marquivoimagem = value
        End Set
    End Property

    Property imagempadrao() As String
        Get
            Return mimagempadrao
        End Get
        Set(ByVal value As String)
            mimagempadrao = value
        End Set
    End Property

    Property entidade() As String
        Get
            Return mentidade
        End Get
        Set(ByVal value As String)
            mentidade = value
        End Set
    End Property

    Property identidade() As Integer
        Get
            Return midentidade
        End Get
        Set(ByVal value As Integer)
            midentidade = value
        End Set
    End Property

    Property legenda() As String
        Get
            Return mlegenda
        End Get
        Set(ByVal value As String)
            mlegenda = value
        End Set
    End Property

    Property momento() As Integer
        Get
            Return mmomento
        End Get
        Set(ByVal value As Integer)
            mmomento = value
        End Set
    End Property

    Property ordem() As Integer
        Get
            Return mordem
        End Get
        Set(ByVal value As Integer)
            mordem = value
        End Set
    End Property

    Property NumRegistros As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the highest imagemid in the table. Both branches send the same query, differing only
    ''' in letter case.
    ''' </summary>
    Function BuscarCod() As Integer
        Dim strSQL As String
        Dim db As clsDados
        Dim idRetorno As Integer
        If modMileRo.vSGBD = 0 Then
            strSQL = "Select imagemid From cat.tbimagens order by imagemid desc limit 1"
        Else
            strSQL = "select imagemid from cat.tbimagens order by imagemid desc limit 1"
        End If
        db = New clsDados
        idRetorno = db.RetornarIdNumerico(strSQL)
        ' An empty table and a table whose top id is 0 both end up returning 1.
        If idRetorno = 0 Then
            idRetorno = 1
        End If
        Return idRetorno
    End Function

    ''' <summary>
    ''' Returns the largest ordem among the images of one entity; for example, rows with ordem 1, 2
    ''' and 5 give 5. An entity with no images also gives 1, the same as one whose top ordem is 1,
    ''' so the result alone cannot tell the two apart.
    ''' </summary>
    Function BuscarOrdem(pEntidade As String, pIdEntidade As Integer) As Integer
        Dim strSQL As String
        Dim db As clsDados
        Dim idRetorno As Integer
        If modMileRo.vSGBD = 0 Then
            strSQL = "Select ordem From cat.tbimagens where entidade = '" & TratarTexto(pEntidade) & "' and identidade = " & pIdEntidade & " order by ordem desc limit 1"
        Else
            strSQL = "select ordem from cat.tbimagens where entidade = '" & TratarTexto(pEntidade) & "' and identidade = " & pIdEntidade & " order by ordem desc limit 1"
        End If
        db = New clsDados
        idRetorno = db.RetornarIdNumerico(strSQL)
        If idRetorno = 0 Then
            idRetorno = 1
        End If
        Return idRetorno
    End Function

    ''' <summary>
    ''' Loads the first row matching entidade, identidade and ordem into the properties and sets
    ''' NumRegistros to the number of matching rows. DBNull columns are skipped, so the object keeps
    ''' what it held before for them, which matters when one instance is reused across rows.
    ''' </summary>
    Public Sub Buscar(pEntidade As String, pIdEntidade As Integer, pOrdem As Integer, Optional pNomeHash As Boolean = False)
        Dim strSQL As String
        Dim db As clsDados
        Dim ds As DataSet
        ' When vSGBD is 0 and vRunAtServer is false, only arquivoimagem is cleared and the method
        ' returns before querying. NumRegistros and the other properties keep their earlier
        ' values.
        If modMileRo.vSGBD = 0 Then
            If Not modMileRo.vRunAtServer Then
                arquivoimagem = ""
                Exit Sub
            End If
        End If
        strSQL = "Select * From cat.tbimagens Where entidade ='" & TratarTexto(pEntidade) & "' and identidade = " & pIdEntidade & " and ordem = " & pOrdem & ";"
        db = New clsDados
        ds = db.RetornarDataSet(strSQL)
        Me.NumRegistros = ds.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            If Not IsDBNull(ds.Tables(0).Rows(0)("imagemid")) Then
                Me.imagemid = CInt(ds.Tables(0).Rows(0)("imagemid"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("arquivoimagem")) Then
                Me.arquivoimagem = CStr(ds.Tables(0).Rows(0)("arquivoimagem"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("entidade")) Then
                Me.entidade = CStr(ds.Tables(0).Rows(0)("entidade"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("identidade")) Then
                Me.identidade = CInt(ds.Tables(0).Rows(0)("identidade"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("legenda")) Then
                Me.legenda = CStr(ds.Tables(0).Rows(0)("legenda"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("momento")) Then
                Me.momento = CInt(ds.Tables(0).Rows(0)("momento"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("ordem")) Then
                Me.ordem = CInt(ds.Tables(0).Rows(0)("ordem"))
            End If
            ' The file name below is built from mimagemid and mordem, so it relies on the
            ' assignments just above having run for this row.
            If modMileRo.vSGBD = 0 Then
                If Not IsDBNull(ds.Tables(0).Rows(0)("imagempadrao")) Then
                    Me.imagempadrao = CStr(ds.Tables(0).Rows(0)("imagempadrao"))
                    ' A blank large-object value clears arquivoimagem. A DBNull one skips this
                    ' block and leaves arquivoimagem as read from its own column.
                    If Me.imagempadrao.Trim <> "" Then
                        Dim fileName As String
                        Dim sb As New System.Text.StringBuilder
                        Dim originalString As String
                        Dim inputString As String

                        Dim asciiEncoding As Byte()
                        Dim fileNameHash As Byte()
                        ' Plain naming gives one fixed name per image, order and user. For
                        ' example, vPathImagens C:\fotos, imagemid 12, ordem 3 and varCodUsuario 7
                        ' give C:/fotos/img12-3-7.jpg, rewritten on every call for that
                        ' combination.
                        If pNomeHash = False Then
                            fileName = Replace(modMileRo.vPathImagens.Trim, "\", "/").Trim & "/img" + mimagemid.ToString.Trim + "-" + mordem.ToString.Trim + "-" & modMileRo.varCodUsuario.ToString.Trim & ".jpg"
                        Else
                            fileName = "img" + mimagemid.ToString.Trim + "-" + mordem.ToString.Trim + "-" & modMileRo.varCodUsuario.ToString.Trim & ""
                            ' Putting the current time of day before the name makes the hashed
                            ' text differ from call to call. The MD5 digest of its ASCII bytes is
                            ' turned into text by ByteArrayToString and wrapped as img<digest>.jpg
                            ' in the same folder.
                            sb.Append(Date.Now.TimeOfDay.ToString)
                            sb.Append(fileName)
                            originalString = sb.ToString()
                            inputString = originalString
                            asciiEncoding = System.Text.Encoding.ASCII.GetBytes(inputString)
                            fileNameHash = System.Security.Cryptography.MD5.Create().ComputeHash(asciiEncoding)
                            originalString = modMileRo.ByteArrayToString(fileNameHash)
                            fileName = Replace(modMileRo.vPathImagens.Trim, "\", "/").Trim & "/img" & originalString & ".jpg"
                        End If
                        ' PostgreSQL runs lo_export on the database server, so the file is written
                        ' to this path as the server sees it. The where clause repeats the lookup
                        ' keys, so every matching row is exported to the same name.
                        strSQL = "select lo_export(imagempadrao,'" & TratarTexto(fileName) & "') from cat.tbimagens Where entidade ='" & TratarTexto(pEntidade) & "' and identidade = " & pIdEntidade & " and ordem = " & pOrdem & "" & ""
                        Dim db1 As New clsDados
                        db1.ExecutarComando(strSQL)
                        ' From here on, arquivoimagem names the exported file rather than the path
                        ' stored in the row.
                        Me.arquivoimagem = fileName
                    Else
                        Me.arquivoimagem = ""
                    End If
                End If
            Else
                ' Other vSGBD values read both columns as plain text. Both are reset first, so a
                ' DBNull column gives an empty string instead of a leftover value.
                Me.imagempadrao = ""
                Me.arquivoimagem = ""
                If Not IsDBNull(ds.Tables(0).Rows(0)("imagempadrao")) Then
                    Me.imagempadrao = CStr(ds.Tables(0).Rows(0)("imagempadrao"))
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0)("arquivoimagem")) Then
                    Me.arquivoimagem = CStr(ds.Tables(0).Rows(0)("arquivoimagem"))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Buscar, including the early return and the file export, but the row is found by
    ''' imagemid alone and pNomeHash has no default.
    ''' </summary>
    Public Sub BuscarPeloID(pId As Integer, pNomeHash As Boolean)
        Dim strSQL As String
        Dim db As clsDados
        Dim ds As DataSet
        If modMileRo.vSGBD = 0 Then
            If Not modMileRo.vRunAtServer Then
                arquivoimagem = ""
                Exit Sub
            End If
        End If
        strSQL = "Select * From cat.tbimagens Where imagemid =" & pId & ";"
        db = New clsDados
        ds = db.RetornarDataSet(strSQL)
        Me.NumRegistros = ds.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            If Not IsDBNull(ds.Tables(0).Rows(0)("imagemid")) Then
                Me.imagemid = CInt(ds.Tables(0).Rows(0)("imagemid"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("arquivoimagem")) Then
                Me.arquivoimagem = CStr(ds.Tables(0).Rows(0)("arquivoimagem"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("entidade")) Then
                Me.entidade = CStr(ds.Tables(0).Rows(0)("entidade"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("identidade")) Then
                Me.identidade = CInt(ds.Tables(0).Rows(0)("identidade"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("legenda")) Then
                Me.legenda = CStr(ds.Tables(0).Rows(0)("legenda"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("momento")) Then
                Me.momento = CInt(ds.Tables(0).Rows(0)("momento"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)("ordem")) Then
                Me.ordem = CInt(ds.Tables(0).Rows(0)("ordem"))
            End If
            If modMileRo.vSGBD = 0 Then
                If Not IsDBNull(ds.Tables(0).Rows(0)("imagempadrao")) Then
                    Me.imagempadrao = CStr(ds.Tables(0).Rows(0)("imagempadrao"))
                    If Me.imagempadrao.Trim <> "" Then
                        Dim fileName As String
                        Dim sb As New System.Text.StringBuilder
                        Dim originalString As String
                        Dim inputString As String

                        Dim asciiEncoding As Byte()
                        Dim fileNameHash As Byte()
                        If pNomeHash = False Then
                            fileName = Replace(modMileRo.vPathImagens.Trim, "\", "/").Trim & "/img" + mimagemid.ToString.Trim + "-" + mordem.ToString.Trim + "-" & modMileRo.varCodUsuario.ToString.Trim & ".jpg"
                        Else
                            fileName = "img" + mimagemid.ToString.Trim + "-" + mordem.ToString.Trim + "-" & modMileRo.varCodUsuario.ToString.Trim & ""
                            sb.Append(Date.Now.TimeOfDay.ToString)
                            sb.Append(fileName)
                            originalString = sb.ToString()
                            inputString = originalString
                            asciiEncoding = System.Text.Encoding.ASCII.GetBytes(inputString)
                            fileNameHash = System.Security.Cryptography.MD5.Create().ComputeHash(asciiEncoding)
                            originalString = modMileRo.ByteArrayToString(fileNameHash)
                            fileName = Replace(modMileRo.vPathImagens.Trim, "\", "/").Trim & "/img" & originalString & ".jpg"
                        End If

                        ' The export is filtered by imagemid, matching the row just read.
                        strSQL = "select lo_export(imagempadrao,'" & TratarTexto(fileName) & "') from cat.tbimagens Where imagemid =" & pId & " "
                        Dim db1 As New clsDados
                        db1.ExecutarComando(strSQL)

                        Me.arquivoimagem = fileName
                    Else
                        Me.arquivoimagem = ""
                    End If
                End If
            Else
                Me.imagempadrao = ""
                Me.arquivoimagem = ""
                If Not IsDBNull(ds.Tables(0).Rows(0)("imagempadrao")) Then
                    Me.imagempadrao = CStr(ds.Tables(0).Rows(0)("imagempadrao"))
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0)("arquivoimagem")) Then
                    Me.arquivoimagem = CStr(ds.Tables(0).Rows(0)("arquivoimagem"))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new row from the current properties. imagemid is not in the column list, so its
    ''' value comes from the table's default and is not written back to the object.
    ''' </summary>
    Sub Gravar()
        Dim sql As New System.Text.StringBuilder
        ' Backslashes in the path become forward slashes. The If operator turns a Nothing result
        ' into an empty string so the Trim checks below do not throw.
        mimagempadrao = If(Replace(mimagempadrao, "\", "/"), "")
        If vSGBD = 0 Then
            sql.Append("insert into cat.tbimagens ")
            sql.Append(" (")
            ' With vSGBD 0 and a nonblank path, two columns are added: imagempadrao gets the large
            ' object that lo_import creates from the file, and arquivoimagem keeps the path
            ' itself. The column list and the value list use the same conditions, so they stay
            ' aligned only if they are changed together.
            If Me.mimagempadrao.Trim <> "" Then
                sql.Append("imagempadrao, ")
            End If
            If Me.mimagempadrao.Trim <> "" Then
                sql.Append(" arquivoimagem, ")
            End If
            sql.Append("entidade, ")
            sql.Append("identidade, ")
            sql.Append("legenda, ")
            sql.Append("momento, ")
            sql.Append("ordem")
            sql.Append(") ")

            sql.Append(" VALUES (")
            If Me.mimagempadrao.Trim <> "" Then
                sql.Append(" lo_import('" & TratarTexto(mimagempadrao) & "'), ")
            End If
            If Me.mimagempadrao.Trim <> "" Then
                sql.Append(" '" & TratarTexto(mimagempadrao) & "', ")
            End If
            sql.Append("'" & TratarTexto(Me.mentidade) & "', ")
            sql.Append(Me.midentidade & ",")
            sql.Append("'" & TratarTexto(Me.mlegenda) & "', ")
            sql.Append(Me.mmomento & ",")
            ' ordem is read through the property while the other values use fields; both read
            ' mordem.
            sql.Append(Me.ordem)
            sql.Append(");")
        Else
            sql.Append("insert into cat.tbimagens ")
            sql.Append(" (")
            ' Without large objects, only the path text is stored, in arquivoimagem.
            If Me.mimagempadrao.Trim <> "" Then
                sql.Append(" arquivoimagem, ")
            End If
            sql.Append("entidade, ")
            sql.Append("identidade, ")
            sql.Append("legenda, ")
            sql.Append("momento, ")
            sql.Append("ordem")
            sql.Append(") ")

            sql.Append(" VALUES (")
            If Me.mimagempadrao.Trim <> "" Then
                sql.Append(" '" & TratarTexto(mimagempadrao) & "', ")
            End If
            sql.Append("'" & TratarTexto(Me.mentidade) & "', ")
            sql.Append(Me.midentidade & ",")
            sql.Append("'" & TratarTexto(Me.mlegenda) & "', ")
            sql.Append(Me.mmomento & ",")
            sql.Append(Me.ordem)
            sql.Append(");")
        End If

        Dim dbc As New clsDados
        dbc.ExecutarComando(sql.ToString())
    End Sub
    ''' <summary>
    ''' Updates the entity, order, caption and moment of the row with mimagemid. With vSGBD 1,
    ''' arquivoimagem is also set from the property. With vSGBD 0, a nonblank imagempadrao is
    ''' re-imported through salvaimagem after the update. Any other vSGBD value leaves both file
    ''' columns as they were.
    ''' </summary>
    Sub Editar()
        Dim sql As New System.Text.StringBuilder

        sql.Append("Update cat.tbimagens ")
        sql.Append("set ")
        sql.Append("entidade='")
        ' entidade has its single quotes dropped outright instead of going through TratarTexto, so
        ' a value such as d'agua is stored as dagua.
        sql.Append(Replace(Me.mentidade, "'", ""))
        sql.Append("', ")
        sql.Append("identidade=")
        sql.Append(Me.midentidade)
        sql.Append(", ")
        sql.Append("ordem=")
        sql.Append(Me.mordem)
        sql.Append(", ")
        sql.Append("legenda='")
        sql.Append(TratarTexto(Me.mlegenda))
        sql.Append("', ")
        sql.Append("momento=")
        sql.Append(Me.momento)
        If vSGBD = 1 Then
            sql.Append(", arquivoimagem='")
            sql.Append(TratarTexto(Me.marquivoimagem))
            sql.Append("'")
        End If
        sql.Append(" where imagemid=")
        sql.Append(Me.mimagemid & ";")
        Dim dbc As New clsDados
        dbc.ExecutarComando(sql.ToString())
        If vSGBD = 0 Then
            If Not String.IsNullOrWhiteSpace(Me.mimagempadrao) Then
                salvaimagem()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes every row matching the three keys; unlike Editar, it does not use mimagemid.
    ''' </summary>
    Sub Excluir(pEntidade As String, pIdEntidade As Integer, pOrdem As Integer)
        Dim sql As New System.Text.StringBuilder
        sql.Append("Delete From cat.tbimagens ")
        sql.Append(" Where entidade ='" & TratarTexto(pEntidade) & "' and identidade = " & pIdEntidade & " and ordem = " & pOrdem & "")
        sql.Append(";")
        Dim dbc As New clsDados
        dbc.ExecutarComando(sql.ToString())
    End Sub
    ''' <summary>
    ''' Campo, Parametro and Valor are pasted into the where clause as given, so Valor must carry
    ''' its own quotes for text. For example, legenda, like and '%casa%' yield Select * From
    ''' cat.tbimagens where legenda like '%casa%'.
    ''' </summary>
    Function Pesquisar(Campo As String, Parametro As String, Valor As String, tipo As String) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("Select * From cat.tbimagens ")
        sql.Append("where " & Campo & " ")
        sql.Append(Parametro & " ")
        sql.Append(Valor)
        Dim teste As String = sql.ToString

        Dim ds As DataSet
        Dim db As New clsDados
        ds = db.RetornarDataSet(sql.ToString)

        Return ds
    End Function
    ''' <summary>
    ''' Same as Pesquisar with an extra entidade filter joined by and, so the caller's condition
    ''' applies only within that entity.
    ''' </summary>
    Function PesquisarEntidade(pEntidade As String, Campo As String, Parametro As String, Valor As String, tipo As String) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("Select * From cat.tbimagens ")
        sql.Append("where entidade = '" & TratarTexto(pEntidade) & "' and " & Campo & " ")
        sql.Append(Parametro & " ")
        sql.Append(Valor)
        Dim teste As String = sql.ToString

        Dim ds As DataSet
        Dim db As New clsDados
        ds = db.RetornarDataSet(sql.ToString)

        Return ds
    End Function

    ''' <summary>
    ''' Replaces the stored image of row mimagemid by importing the file named in imagempadrao, and
    ''' records the same normalised path in arquivoimagem. Editar calls it only when vSGBD is 0 and
    ''' imagempadrao is not blank.
    ''' </summary>
    Sub salvaimagem()
        Dim sql As New System.Text.StringBuilder
        mimagempadrao = Replace(mimagempadrao, "\", "/")
        sql.Append("update cat.tbimagens ")
        sql.Append("set imagempadrao = ")
        sql.Append("lo_import('" & TratarTexto(Me.mimagempadrao) & "')")
        sql.Append(", arquivoimagem='" & TratarTexto(Me.mimagempadrao) & "'")
        sql.Append(" where imagemid=")
        sql.Append(Me.mimagemid & ";")
        Dim dbc As New clsDados
        dbc.ExecutarComando(sql.ToString())
    End Sub

    ''' <summary>
    ''' Clears the image of row mimagemid by setting the large-object column to null and emptying
    ''' the path. The row itself, with its entity, order and caption, remains.
    ''' </summary>
    Sub apagaimagem()
        Dim sql As New System.Text.StringBuilder
        sql.Append("update cat.tbimagens ")
        sql.Append("set imagempadrao = null, arquivoimagem=''")
        sql.Append(" where imagemid=")
        sql.Append(Me.mimagemid & ";")
        Dim dbc As New clsDados
        dbc.ExecutarComando(sql.ToString())
    End Sub
End Class
