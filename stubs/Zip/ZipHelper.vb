' STAND-IN for KellermanSoftware.SharpZipWrapper.ZipHelper, a commercial wrapper this project cannot
' have. Only the calls the backup and restore code makes: New, AddFilesToZip (with and without a
' password) and ExtractFilesFromZip. The work is handed on to SharpZipLib's FastZip (NuGet package
' SharpZipLib), which zips a folder by file pattern, with recursion and an optional password.
Imports System.IO
Imports System.Text.RegularExpressions
Imports ICSharpCode.SharpZipLib.Zip

Namespace KellermanSoftware.SharpZipWrapper

    Public Class ZipHelper

        ' Zips the files of folder that match the wildcard pattern ("*.*" is every file) into
        ' zipFile, entries named relative to folder. An empty password writes no encryption.
        Public Sub AddFilesToZip(ByVal zipFile As String, ByVal folder As String, ByVal pattern As String, ByVal recurse As Boolean, Optional ByVal password As String = "")
            Dim zip As New FastZip With {.CreateEmptyDirectories = True}
            If password <> "" Then zip.Password = password
            zip.CreateZip(LocalPath(zipFile), LocalPath(folder), recurse, NameRegex(pattern))
        End Sub

        ' Extracts every entry of zipFile into destFolder, overwriting files already there.
        Public Sub ExtractFilesFromZip(ByVal zipFile As String, ByVal destFolder As String, ByVal password As String)
            Dim zip As New FastZip With {.CreateEmptyDirectories = True}
            If password <> "" Then zip.Password = password
            zip.ExtractZip(LocalPath(zipFile), LocalPath(destFolder), Nothing)
        End Sub

        ' The callers build paths with "\"; where the system separator is "/" (Mono) they are turned.
        Private Shared Function LocalPath(ByVal value As String) As String
            If Path.DirectorySeparatorChar = "/"c Then Return value.Replace("\", "/")
            Return value
        End Function

        ' FastZip filters on a regular expression over the path: the file name wildcard becomes one.
        Private Shared Function NameRegex(ByVal pattern As String) As String
            If pattern Is Nothing OrElse pattern = "" OrElse pattern = "*" OrElse pattern = "*.*" Then Return Nothing
            Return "(^|[\\/])" & Regex.Escape(pattern).Replace("\*", "[^\\/]*").Replace("\?", "[^\\/]") & "$"
        End Function

    End Class

End Namespace
