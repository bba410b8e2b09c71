' Shows a chart from a table given by the caller, who should set DataTable and Tags before showing
' the form, since Load reads them only once. On Load the chart ucMIS is bound to that table and
' its bottom title is picked from Tags. When the chart rejects its data, a centred grey notice is
' drawn in its place. Each handler reports exceptions in a critical message box.
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Data
Imports System.Data.OleDb

Public Class frmMISEnlarge
    Implements IMaster

    ''' <summary>
    ''' Starts as an empty table, so Load can bind the chart even when the caller never assigns
    ''' DataTable.
    ''' </summary>
    Private odt_MIS As New DataTable
    Private ws_Tag As String
    Private ws_Load As String

#Region "Properties"

    Public Property DataTable() As System.Data.DataTable
        Get
            Return odt_MIS
        End Get
        Set(ByVal value As System.Data.DataTable)
            odt_MIS = value
        End Set
    End Property

    Public Property Tags() As String
        Get
            Return ws_Tag
        End Get
        Set(ByVal value As String)
            ws_Tag = value
        End Set
    End Property

    Public Property LoadType() As String
        Get
            Return ws_Load
        End Get
        Set(ByVal value As String)
            ws_Load = value
        End Set
    End Property

    Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

#Region "Form Events"

    Private Sub frmMISEnlarge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ucMIS.DataSource = odt_MIS

            ' ws_Tag is a string compared with numbers, so it is converted first: "2" matches Case
            ' 2 and gives "Task Summary", while a number outside 1 to 3 leaves the title
            ' unchanged.
            Select Case ws_Tag
                Case 1
                    ucMIS.TitleBottom.Text = "Project Summary"
                Case 2
                    ucMIS.TitleBottom.Text = "Task Summary"
                Case 3
                    ucMIS.TitleBottom.Text = "Expense Summary"
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Raised by the chart when it cannot plot its data. The handler sets the notice text and a
    ''' fixed bold 12-point font, and turning off best fit keeps that size.
    ''' </summary>
    Private Sub ucMIS_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucMIS.InvalidDataReceived
        Try
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region
End Class
