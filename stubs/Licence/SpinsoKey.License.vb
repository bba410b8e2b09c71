' STAND-IN for the SpinsoKey licence library (SpinsoKey.License), which this project cannot have.
' It is a licence that never validates: it reads no key and no licence store, LicenseType and
' ExpiryDate are empty, NoOfUsers and GetExpiryDays are 0, IsValid/IsActive/IsRegistered answer
' False, and Register, UpdateLocalDB and the surrender calls change nothing and answer False/"".
' Nothing here can make it answer licensed: the LicenseType and NoOfUsers setters keep nothing, so
' the program's own free-trial and expiry rules apply as written. Only the members the files call.
' GalbetiaKey and Galbetia are only imported by the files (a warning) and have no stand-in.
Namespace SpinsoKey

    Public Class License

        ' Where the licence would be kept: 1 the Access file, 2 SQL Server (gp_SetLicenseObject).
        Public Enum edbtype
            Access = 1
            SqlServer = 2
        End Enum

        ' The store and key are taken and ignored: no key is read.
        Public Sub New(ByVal server As String, ByVal dbPath As String, ByVal user As String, ByVal password As String, ByVal dbType As edbtype, ByVal key As String)
        End Sub

        ' Nothing to load: the values stay those of an unregistered product.
        Public Sub LoadValues()
        End Sub

        Public Function IsValid() As Boolean
            Return False
        End Function

        Public Function IsActive() As Boolean
            Return False
        End Function

        Public Function IsRegistered() As Boolean
            Return False
        End Function

        Public Function IsSurrendered() As Boolean
            Return False
        End Function

        ' There is no expiry date, so nothing has expired; the program's own trial rules decide.
        Public ReadOnly Property IsExpired() As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property IsBlocked() As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property NeedsUpdate() As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property Status() As String
            Get
                Return "Not registered"
            End Get
        End Property

        Public ReadOnly Property ExpiryDate() As String
            Get
                Return ""
            End Get
        End Property

        Public Function GetExpiryDays() As Long
            Return 0
        End Function

        ' Set by frmRegister before Register; kept nowhere, so it can never make the licence valid.
        Public Property LicenseType() As String
            Get
                Return ""
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Property NoOfUsers() As Long
            Get
                Return 0
            End Get
            Set(ByVal value As Long)
            End Set
        End Property

        Public ReadOnly Property CusID() As Long
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property ProID() As Long
            Get
                Return 0
            End Get
        End Property

        ' Customer and product details typed in frmRegister: kept in memory only.
        Public Property Customername() As String = ""
        Public Property ContactPerson() As String = ""
        Public Property Address() As String = ""
        Public Property Telephone() As String = ""
        Public Property Mobile() As String = ""
        Public Property Email() As String = ""
        Public Property Website() As String = ""
        Public Property ProductName() As String = ""
        Public Property ProductEdition() As String = ""
        Public Property ProductVersion() As String = ""
        Public Property OldProductCode() As String = ""
        Public Property Notes() As String = ""

        ' There is no licence server: nothing is registered, updated or surrendered.
        Public Function Register() As Boolean
            Return False
        End Function

        Public Function UpdateLocalDB() As Boolean
            Return False
        End Function

        Public Function SurrenderKeyNow() As String
            Return ""
        End Function

        Public Function RevokeSurrenderKey(ByVal surrenderKey As String) As Boolean
            Return False
        End Function

    End Class

End Namespace
