''' <summary>
''' The property-grid object of frmDMSSettings: the three switches of the DMS settings row
''' (SystemSettingsChild.sscYesNo1 to sscYesNo3).
''' </summary>
Public Class clsDMSSettings
    Private wb_AttachmentEnable As Boolean
    Private wb_AttachmentSEnable As Boolean
    Private wb_LinkEnable As Boolean

    Public Property AttachmentEnable() As Boolean
        Get
            Return wb_AttachmentEnable
        End Get
        Set(ByVal value As Boolean)
            wb_AttachmentEnable = value
        End Set
    End Property

    Public Property AttachmentSEnable() As Boolean
        Get
            Return wb_AttachmentSEnable
        End Get
        Set(ByVal value As Boolean)
            wb_AttachmentSEnable = value
        End Set
    End Property

    Public Property LinkEnable() As Boolean
        Get
            Return wb_LinkEnable
        End Get
        Set(ByVal value As Boolean)
            wb_LinkEnable = value
        End Set
    End Property
End Class
