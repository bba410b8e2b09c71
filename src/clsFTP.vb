''' <summary>
''' The FTP settings that frmFTPControlPanel shows in its property grid: the FTP address and the
''' user and password used to log in there.
''' </summary>
Public Class clsFTP
    Private ws_URL As String
    Private ws_UserID As String
    Private ws_Password As String

    Public Property FTP_URL() As String
        Get
            Return ws_URL
        End Get
        Set(ByVal value As String)
            ws_URL = value
        End Set
    End Property

    Public Property FTP_UserID() As String
        Get
            Return ws_UserID
        End Get
        Set(ByVal value As String)
            ws_UserID = value
        End Set
    End Property

    <System.ComponentModel.PasswordPropertyText(True)> _
    Public Property FTP_Password() As String
        Get
            Return ws_Password
        End Get
        Set(ByVal value As String)
            ws_Password = value
        End Set
    End Property
End Class
