' Declares the report form's controls: a tool strip with close and Excel-export buttons, a tree
' view, a grid with a grid-to-Excel exporter, a details group box with labels and previous/next
' buttons, and a docking layout. The form implements IMaster and keeps a query string, a selection
' string and an export flag per instance.
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPMReport
    Inherits System.Windows.Forms.Form
    Implements IMaster

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form release its handle even if disposing the component
        ' container throws.
        Try
            ' The components container is released only on an explicit Dispose and only when one
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsPMReport As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tvMyReports As System.Windows.Forms.TreeView
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents ExportExcel As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents grdReports As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblMyRep As System.Windows.Forms.Label
    ''' <summary>
    ''' The dock manager works with the four unpinned tab areas and the auto-hide control to host
    ''' the docking area and dockable window.
    ''' </summary>
    Friend WithEvents udmPMReport As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmPMReportAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents _frmPMReportUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPMReportUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPMReportUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmPMReportUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents btnExportExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow

    ''' <summary>
    ''' These have no initializer, so both strings start as Nothing and the flag as False.
    ''' </summary>
    Dim ws_Query As String
    Dim ws_Selection As String
    Dim wb_Export As Boolean

End Class
