Partial Public Class clnParametros
    ''' <summary>
    ''' Plain value holder. Every property only stores what it is given, with no checks, so empty,
    ''' Nothing or out-of-range values are kept as set. Until assigned, strings are Nothing,
    ''' Booleans False and numbers 0. idparametro is the only auto-implemented property; the rest
    ''' use an explicit backing field with the same pass-through get and set.
    ''' </summary>
    ' Property idparametro As Integer: idparametro is declared in clnParametros.vb; this repeat stays out of the build.

    Property imprimircontrato() As Boolean
        Get
            ' Editar reads this getter through PropertyInfo.GetValue when tbparametros has a
            ' column of the same name, so what it returns is what gets written to that column.
            Return mimprimircontrato
        End Get
        Set(ByVal value As Boolean)
            ' Buscar reaches this setter through CallByName with the raw column value, which the
            ' late-bound call converts to Boolean; a NULL column skips it and the old value stays.
            mimprimircontrato = value
        End Set
    End Property

    Property backupftp() As Boolean
        Get
            ' Sent by Editar only through a matching column, like every property here.
            Return mbackupftp
        End Get
        Set(ByVal value As Boolean)
            ' Column names are matched to this property without regard to case, so a column
            ' spelled BackupFtp still lands here.
            mbackupftp = value
        End Set
    End Property

    Property manterarquivolocal() As Boolean
        Get
            Return mmanterarquivolocal
        End Get
        Set(ByVal value As Boolean)
            ' Assigned only from a non-NULL column when loaded by Buscar.
            mmanterarquivolocal = value
        End Set
    End Property

    Property concluirospendentepeca() As Boolean
        Get
            Return mconcluirospendentepeca
        End Get
        Set(ByVal value As Boolean)
            ' Keeps whatever Boolean it is given; nothing here reacts to a change.
            mconcluirospendentepeca = value
        End Set
    End Property

    Property usarmsgrodapeosnorat() As Boolean
        Get
            Return musarmsgrodapeosnorat
        End Get
        Set(ByVal value As Boolean)
            ' Set through Buscar's reflection loop or directly by callers, with no other effect.
            musarmsgrodapeosnorat = value
        End Set
    End Property

    Property cupom57mm() As Boolean
        Get
            Return mcupom57mm
        End Get
        Set(ByVal value As Boolean)
            ' Stores the flag unchanged; Editar writes it back as given.
            mcupom57mm = value
        End Set
    End Property

    Property enviarosw() As Boolean
        Get
            Return menviarosw
        End Get
        Set(ByVal value As Boolean)
            ' Stored as given; Buscar only assigns it when the row holds a non-NULL value.
            menviarosw = value
        End Set
    End Property

    Property usarssl() As Boolean
        Get
            Return musarssl
        End Get
        Set(ByVal value As Boolean)
            ' A plain flag holder; Editar passes it as the value for its column.
            musarssl = value
        End Set
    End Property

    Property portasms() As String
        Get
            ' Editar passes this text as is, Nothing included, as its column's value.
            Return mportasms
        End Get
        Set(ByVal value As String)
            ' Buscar hands over the column value, which the late-bound call turns into a String.
            mportasms = value
        End Set
    End Property

    Property impcupom() As String
        Get
            Return mimpcupom
        End Get
        Set(ByVal value As String)
            ' Stored without trimming or checks.
            mimpcupom = value
        End Set
    End Property

    Property chaveacesso() As String
        Get
            Return mchaveacesso
        End Get
        Set(ByVal value As String)
            ' Kept exactly as loaded or assigned; nothing here alters the text.
            mchaveacesso = value
        End Set
    End Property

    Property linkconsultaweb() As String
        Get
            Return mlinkconsultaweb
        End Get
        Set(ByVal value As String)
            ' Stored as given, with no format check.
            mlinkconsultaweb = value
        End Set
    End Property

    Property ftpserver() As String
        Get
            Return mftpserver
        End Get
        Set(ByVal value As String)
            ' Loaded by Buscar from a column of the same name, ignoring case.
            mftpserver = value
        End Set
    End Property

    Property usuarioftp() As String
        Get
            Return musuarioftp
        End Get
        Set(ByVal value As String)
            ' Stored unchanged, empty or Nothing included.
            musuarioftp = value
        End Set
    End Property

    Property senhaftp() As String
        Get
            Return msenhaftp
        End Get
        Set(ByVal value As String)
            ' Kept as given; Editar writes it back to its column as is.
            msenhaftp = value
        End Set
    End Property

    Property caminhoraizftp() As String
        Get
            Return mcaminhoraizftp
        End Get
        Set(ByVal value As String)
            ' Stored unchanged; no path separator is added or removed.
            mcaminhoraizftp = value
        End Set
    End Property

    Property pastaarquivosservidor() As String
        Get
            Return mpastaarquivosservidor
        End Get
        Set(ByVal value As String)
            ' Stored without checks, like the other text settings.
            mpastaarquivosservidor = value
        End Set
    End Property

    Property varwhatsapp1() As String
        Get
            Return mvarwhatsapp1
        End Get
        Set(ByVal value As String)
            ' Each varwhatsapp property is an independent text slot, loaded and written through
            ' the column of the same name.
            mvarwhatsapp1 = value
        End Set
    End Property

    Property varwhatsapp2() As String
        Get
            Return mvarwhatsapp2
        End Get
        Set(ByVal value As String)
            mvarwhatsapp2 = value
        End Set
    End Property

    Property varwhatsapp3() As String
        Get
            Return mvarwhatsapp3
        End Get
        Set(ByVal value As String)
            mvarwhatsapp3 = value
        End Set
    End Property

    Property numerosmsc() As String
        Get
            Return mnumerosmsc
        End Get
        Set(ByVal value As String)
            ' Kept as given; only Buscar and direct callers set it.
            mnumerosmsc = value
        End Set
    End Property

    Property NumRegistros() As Double
        Get
            ' Editar walks the table's columns, so this count would be written only if
            ' tbparametros had a column with this name.
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            ' Buscar sets it to the row count before loading; 0 means no row matched and every
            ' other property kept its value.
            mNumRegistros = value
        End Set
    End Property

    Property foto01() As Integer
        Get
            Return mfoto01
        End Get
        Set(ByVal value As Integer)
            ' Whole number stored as given; Buscar's late-bound call converts the column value to
            ' Integer, so a value outside Integer's range throws there.
            mfoto01 = value
        End Set
    End Property

    Property foto02() As Integer
        Get
            Return mfoto02
        End Get
        Set(ByVal value As Integer)
            mfoto02 = value
        End Set
    End Property

    Property foto03() As Integer
        Get
            Return mfoto03
        End Get
        Set(ByVal value As Integer)
            mfoto03 = value
        End Set
    End Property

    Property foto04() As Integer
        Get
            Return mfoto04
        End Get
        Set(ByVal value As Integer)
            ' Same pass-through storage as foto01; no range is enforced.
            mfoto04 = value
        End Set
    End Property

    Property foto05() As Integer
        Get
            Return mfoto05
        End Get
        Set(ByVal value As Integer)
            mfoto05 = value
        End Set
    End Property

    Property foto06() As Integer
        Get
            Return mfoto06
        End Get
        Set(ByVal value As Integer)
            mfoto06 = value
        End Set
    End Property

    Property foto07() As Integer
        Get
            Return mfoto07
        End Get
        Set(ByVal value As Integer)
            ' Stored as given, with no range enforced.
            mfoto07 = value
        End Set
    End Property

    Property arquivofoto1() As String
        Get
            Return marquivofoto1
        End Get
        Set(ByVal value As String)
            ' Text stored as given; Buscar fills it only from a non-NULL column.
            marquivofoto1 = value
        End Set
    End Property

    Property arquivofoto2() As String
        Get
            Return marquivofoto2
        End Get
        Set(ByVal value As String)
            marquivofoto2 = value
        End Set
    End Property

    Property arquivofoto3() As String
        Get
            Return marquivofoto3
        End Get
        Set(ByVal value As String)
            marquivofoto3 = value
        End Set
    End Property

    Property arquivofoto4() As String
        Get
            Return marquivofoto4
        End Get
        Set(ByVal value As String)
            ' Stored unchanged; the text is not checked in any way.
            marquivofoto4 = value
        End Set
    End Property

    Property arquivofoto5() As String
        Get
            Return marquivofoto5
        End Get
        Set(ByVal value As String)
            marquivofoto5 = value
        End Set
    End Property

    Property arquivofoto6() As String
        Get
            Return marquivofoto6
        End Get
        Set(ByVal value As String)
            marquivofoto6 = value
        End Set
    End Property

    Property arquivofoto7() As String
        Get
            Return marquivofoto7
        End Get
        Set(ByVal value As String)
            ' Last of the pass-through properties; Editar picks it up like the rest through its
            ' column loop.
            marquivofoto7 = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the largest idparametro currently in cat.tbparametros, not a new one. The value is
    ''' not incremented here. A new clsDados is created on every call.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim sql As String
        ' Sorting descending and keeping one row yields the highest id. LIMIT is not accepted by
        ' every SQL dialect, so this query depends on a database engine that supports it.
        sql = "Select idparametro From cat.tbparametros order by idparametro desc limit 1"
        Dim Dt As New clsDados
        ' The result is held in the function's own name, so the check below can read and replace
        ' it before the function returns.
        BuscarCod = Dt.RetornarIdNumerico(sql)

        ' A result of 0 is replaced with 1, so this method never returns 0. A table whose highest
        ' id really is 0 also gives 1. Negative values pass through unchanged.
        If BuscarCod = 0 Then
            BuscarCod = 1
        End If

    End Function


End Class
