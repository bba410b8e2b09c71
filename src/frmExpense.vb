' Declares part of a Windows Forms class implementing IMaster, holding Infragistics and standard
' controls as WithEvents fields and private state fields, with a constructor that runs
' InitializeComponent and a Dispose override that releases the component container before the base
' form cleans up.
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Imports System.IO.Compression
Imports System.Web

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.Win


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmExpense
    Inherits System.Windows.Forms.Form
    Implements IMaster

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods handle these controls' events through Handles clauses, and each
    ''' field stays Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblExse As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblExp As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dtpSToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblExpDet As System.Windows.Forms.Label

#Region "Variable Declaration"
    ''' <summary>
    ''' Dim at class level makes these private, and they start at False, 0 or Nothing until
    ''' assigned.
    ''' </summary>
    Dim wb_Add, wb_Modify, wb_Delete As Boolean
    Dim wl_ExpID, wl_ExdID, wl_EmpID As Int64
    Dim ws_FileName, ws_FileFrom As String
    Dim wd_TotAmt As Double
    Dim odt_ExpDetail, odt_ExpLink, odt_ExpAttmnt, odt_FTP As DataTable

    Dim wl_Status As Int64
    Dim wb_FTP_Enable As Boolean
    Dim wl_ModID As Int64
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose, not during finalization, and
            ' only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base cleanup still runs if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
