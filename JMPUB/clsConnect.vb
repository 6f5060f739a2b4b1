' clsConnect: the connection and login settings of the running system, over Pub1's mvar* fields.
Public Class clsConnect
    ''' <summary>
    ''' Holds the user name that Program.Main copies in, trimmed, from the login dialog before
    ''' DevTools.MakeConnection runs; it starts as "" so the getter never returns Nothing.
    ''' </summary>
    Private mvarUserId As String = ""
    ''' <summary>
    ''' Holds the password exactly as typed, without trimming, unlike the user name.
    ''' </summary>
    Private mvarPass As String = ""

    ''' <summary>
    ''' These getters only read the shared mvar* values, so nothing outside can change them through
    ''' this class.
    ''' </summary>
    Public ReadOnly Property SystemCode As Integer
        Get
            Return mvarSystemCode
        End Get
    End Property
    Public ReadOnly Property systemType As Integer
        Get
            Return mvarsystemType
        End Get
    End Property
    Public ReadOnly Property systemName As String
        Get
            Return mvarsystemName
        End Get
    End Property
    Public ReadOnly Property DeveloperFlag As Boolean
        Get
            Return mvarDeveloperFlag
        End Get
    End Property
    Public ReadOnly Property UserTypeCode As Integer
        Get
            Return mvarUserTypeCode
        End Get
    End Property
    Public ReadOnly Property ServerName As String
        Get
            Return mvarServerName
        End Get
    End Property
    Public ReadOnly Property DatabaseName As String
        Get
            Return mvarDatabaseName
        End Get
    End Property
    Public ReadOnly Property ODBCName As String
        Get
            Return mvarODBCName
        End Get
    End Property
    Public ReadOnly Property SyncServerName As String
        Get
            Return mvarSyncServerName
        End Get
    End Property
    Public ReadOnly Property SyncDatabaseName As String
        Get
            Return mvarSyncDatabaseName
        End Get
    End Property
    ''' <summary>
    ''' Unlike the read-only wrappers, RepPath writes back to the shared mvarrepPath field itself.
    ''' </summary>
    Public Property RepPath As String
        Get
            Return mvarrepPath
        End Get
        Set(value As String)
            mvarrepPath = value
        End Set
    End Property
    Public ReadOnly Property RepCon As String
        Get
            Return mvarRepCon
        End Get
    End Property
    Public ReadOnly Property ODBCRepConnect As String
        Get
            Return mvarODBCRepConnect
        End Get
    End Property
    ''' <summary>
    ''' Program.Main fills CompanyName and Version from the first Z_Config row; a NULL Version is
    ''' stored as the text "0", and both stay "" when the table has no rows.
    ''' </summary>
    Public Property CompanyName As String = ""
    Public Property Version As String = ""

    Public Property SetUserId As String
        Get
            Return mvarUserId
        End Get
        Set(value As String)
            mvarUserId = value
        End Set
    End Property
    Public Property SetPass As String
        Get
            Return mvarPass
        End Get
        Set(value As String)
            mvarPass = value
        End Set
    End Property
    ''' <summary>
    ''' SetSmsCenter reads and writes smscenterOP, a value held outside this class, so a change is
    ''' seen wherever that value is read.
    ''' </summary>
    Public Property SetSmsCenter As String
        Get
            Return smscenterOP
        End Get
        Set(value As String)
            smscenterOP = value
        End Set
    End Property

    ' "ProductName=SystemCode" for the program part named by the product; "=0" for one it doesn't know.
    Public Function SysDetect(ByVal ProductName As String) As String
        ' Code keeps its default 0 when no case matches, which gives the "=0" result for an
        ' unknown name.
        Dim Code As Integer
        ' Only the match trims and lowercases; the result keeps ProductName as passed, so " Sale "
        ' gives " Sale =1".
        Select Case LCase(Trim(ProductName))
            Case "sale" : Code = 1
            Case "buy" : Code = 2
            Case "invacc" : Code = 3
            Case "rp" : Code = 4
            Case "inv" : Code = 5
            Case "product" : Code = 6
            Case "salary" : Code = 8
            Case "personel" : Code = 12
            Case "asset" : Code = 15
            Case "visitor" : Code = 16
            Case "mali" : Code = 20
            Case "config" : Code = 21
            Case "marketing" : Code = 31
            ' Both spellings give 40.
            Case "management", "managment" : Code = 40
        End Select
        Return ProductName & "=" & Code
    End Function
End Class
