''' <summary>
''' Holds one path string as the Backup_Path property, which a property grid edits through the
''' FilteredFileNameEditor that its Editor attribute names.
''' </summary>
Public Class clsBakup
    Private gs_Bakcup As String
    Private gs_DMSPath As String

    <System.ComponentModel.Editor(GetType(FilteredFileNameEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property Backup_Path() As String
        Get
            ' Both accessors read and write gs_DMSPath.
            Return gs_DMSPath
        End Get
        Set(ByVal value As String)
            gs_DMSPath = value
        End Set
    End Property
End Class
