' Stand-in for the Infragistics WinForms library (not served by any registry here): the UltraWinGrid Excel
' exporter. Export writes the grid's visible columns and rows, in their shown order, to the file named as a
' workbook in the SpreadsheetML 2003 XML form that spreadsheet programs open. Written from the callers.
Imports System.ComponentModel
Imports System.Xml

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    ''' <summary>
    ''' Export here returns nothing and always writes SpreadsheetML 2003 XML, whatever the file
    ''' name's extension, unlike the library's exporter, which returns the Workbook it builds and
    ''' saves it as a native Excel file. This stub also raises none of the library's exporting
    ''' events, so nothing can hook into it to format cells or rows.
    ''' </summary>
    Public Class UltraGridExcelExporter
        Inherits Component

        Private Const SS As String = "urn:schemas-microsoft-com:office:spreadsheet"

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>Writes the grid to fileName as a one-sheet workbook: a bold header row, then one row per grid row.</summary>
        Public Sub Export(ByVal grid As UltraGrid, ByVal fileName As String)
            If grid Is Nothing Then Throw New ArgumentNullException("grid")
            Dim headers As New List(Of String)
            Dim rows As New List(Of Object())
            If grid.Columns.Count > 0 Then
                Dim cols As New List(Of DataGridViewColumn)
                For Each c As DataGridViewColumn In grid.Columns
                    If c.Visible Then cols.Add(c)
                Next
                cols.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
                For Each c As DataGridViewColumn In cols
                    headers.Add(If(String.IsNullOrEmpty(c.HeaderText), c.Name, c.HeaderText))
                Next
                For Each r As DataGridViewRow In grid.Rows
                    If r.IsNewRow OrElse Not r.Visible Then Continue For
                    Dim values(cols.Count - 1) As Object
                    For i As Integer = 0 To cols.Count - 1
                        values(i) = r.Cells(cols(i).Index).Value
                    Next
                    rows.Add(values)
                Next
            Else
                ' Not bound on screen yet: the source table, less the columns hidden by name.
                Dim table As DataTable = grid.SourceTable()
                If table IsNot Nothing Then
                    Dim cols As New List(Of DataColumn)
                    For Each c As DataColumn In table.Columns
                        If Not grid.DisplayLayout.Bands(0).Columns.IsHidden(c.ColumnName) Then cols.Add(c)
                    Next
                    For Each c As DataColumn In cols
                        headers.Add(c.ColumnName)
                    Next
                    For Each r As DataRow In table.Rows
                        If r.RowState = DataRowState.Deleted Then Continue For
                        Dim values(cols.Count - 1) As Object
                        For i As Integer = 0 To cols.Count - 1
                            values(i) = r(cols(i))
                        Next
                        rows.Add(values)
                    Next
                End If
            End If
            WriteWorkbook(fileName, headers, rows)
        End Sub

        Private Shared Sub WriteWorkbook(ByVal fileName As String, ByVal headers As List(Of String), ByVal rows As List(Of Object()))
            Dim settings As New XmlWriterSettings()
            settings.Indent = True
            settings.Encoding = New System.Text.UTF8Encoding(False)
            ' Mono (MONO_IOMAP) reads the backslashes of a file name as folders, but Directory.CreateDirectory makes one
            ' folder of the caller's whole "C:\Temp\TimeTracker": the file's folder is made as the file stream will read it.
            Dim folder As String = IO.Path.GetDirectoryName(fileName.Replace("\"c, IO.Path.DirectorySeparatorChar))
            If folder <> "" Then IO.Directory.CreateDirectory(folder)
            Using w As XmlWriter = XmlWriter.Create(fileName, settings)
                w.WriteStartDocument()
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("", "Workbook", SS)
                w.WriteAttributeString("xmlns", "ss", Nothing, SS)
                w.WriteStartElement("", "Styles", SS)
                w.WriteStartElement("", "Style", SS)
                w.WriteAttributeString("ss", "ID", SS, "Header")
                w.WriteStartElement("", "Font", SS)
                w.WriteAttributeString("ss", "Bold", SS, "1")
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteStartElement("", "Style", SS)
                w.WriteAttributeString("ss", "ID", SS, "Date")
                w.WriteStartElement("", "NumberFormat", SS)
                w.WriteAttributeString("ss", "Format", SS, "General Date")
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteStartElement("", "Worksheet", SS)
                w.WriteAttributeString("ss", "Name", SS, "Sheet1")
                w.WriteStartElement("", "Table", SS)
                w.WriteStartElement("", "Row", SS)
                For Each h As String In headers
                    WriteCell(w, h, "Header")
                Next
                w.WriteEndElement()
                For Each values As Object() In rows
                    w.WriteStartElement("", "Row", SS)
                    For Each v As Object In values
                        WriteCell(w, v, Nothing)
                    Next
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndDocument()
            End Using
        End Sub

        Private Shared Sub WriteCell(ByVal w As XmlWriter, ByVal value As Object, ByVal style As String)
            w.WriteStartElement("", "Cell", SS)
            If TypeOf value Is Date Then style = "Date"
            If style IsNot Nothing Then w.WriteAttributeString("ss", "StyleID", SS, style)
            If value IsNot Nothing AndAlso Not IsDBNull(value) Then
                Dim type As String = "String"
                Dim text As String
                If TypeOf value Is Date Then
                    type = "DateTime"
                    text = DirectCast(value, Date).ToString("yyyy-MM-ddTHH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                ElseIf TypeOf value Is Boolean Then
                    type = "Boolean"
                    text = If(CBool(value), "1", "0")
                ElseIf IsNumeric(value) AndAlso Not TypeOf value Is String Then
                    type = "Number"
                    text = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
                Else
                    text = Convert.ToString(value)
                End If
                w.WriteStartElement("", "Data", SS)
                w.WriteAttributeString("ss", "Type", SS, type)
                w.WriteString(text)
                w.WriteEndElement()
            End If
            w.WriteEndElement()
        End Sub
    End Class

End Namespace
