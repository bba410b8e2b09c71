' Partial half of a Windows Forms wizard whose constructor runs the designer setup and whose
' Dispose releases the designer component container before the base form cleans up. It declares
' the wizard's controls: formatted text editors, labels, picture boxes, a DMS tab page with a path
' box, an effective-date picker, and Next, Previous, Skip and Finish buttons. It also implements
' ITransaction and holds a Transaction object, a Long and an employee DataTable for the rest of
' the class to use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Runs the designer setup first, because every control field below starts as Nothing and
    ''' touching one earlier would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container can be Nothing when no designer component needed it. AndAlso skips the
            ' call in that case, and managed parts are released only on an explicit Dispose, not
            ' from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind the event handlers, and assigning a new instance to the
    ''' field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents ufteExpense As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents ufteWeekOff As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents lblSwo As System.Windows.Forms.Label
    Friend WithEvents ufteLv As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents ufteOT As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents ufteBDE As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents lblRM As System.Windows.Forms.Label
    Friend WithEvents lblExpType As System.Windows.Forms.Label
    ''' <summary>
    ''' These buttons advance the wizard from one step to the next.
    ''' </summary>
    Friend WithEvents btnNextRM As System.Windows.Forms.Button
    Friend WithEvents btnNxtProject As System.Windows.Forms.Button
    Friend WithEvents btnNxtTask As System.Windows.Forms.Button
    Friend WithEvents btnNxtExpense As System.Windows.Forms.Button
    Friend WithEvents btnNextWeeklyOff As System.Windows.Forms.Button
    Friend WithEvents btnNxtLeave As System.Windows.Forms.Button
    Friend WithEvents btnNxtOT As System.Windows.Forms.Button
    Friend WithEvents btnNextBD As System.Windows.Forms.Button
    Friend WithEvents btnNxtTU As System.Windows.Forms.Button
    Friend WithEvents pbEmp As System.Windows.Forms.PictureBox
    Friend WithEvents pbExpense As System.Windows.Forms.PictureBox
    Friend WithEvents pbRM As System.Windows.Forms.PictureBox
    Friend WithEvents pbProject As System.Windows.Forms.PictureBox
    Friend WithEvents pbTask As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbLeave As System.Windows.Forms.PictureBox
    Friend WithEvents pbOT As System.Windows.Forms.PictureBox
    Friend WithEvents pbBDE As System.Windows.Forms.PictureBox
    Friend WithEvents tpDMS As System.Windows.Forms.TabPage
    Friend WithEvents ugbDMS As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pbDMS As System.Windows.Forms.PictureBox
    Friend WithEvents lblSettings As System.Windows.Forms.Label
    Friend WithEvents lblDMS As System.Windows.Forms.Label
    Friend WithEvents lblDmspath As System.Windows.Forms.Label
    Friend WithEvents txtDMSPath As System.Windows.Forms.TextBox
    Friend WithEvents btnDMS As System.Windows.Forms.Button
    Friend WithEvents btnNxtTnk As System.Windows.Forms.Button
    Friend WithEvents btnDMSSkip As System.Windows.Forms.Button
    Friend WithEvents btnPrevBDE As System.Windows.Forms.Button
    Friend WithEvents UltraFormattedTextEditor1 As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents dtpEffectiveDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnFinishNew As System.Windows.Forms.Button
    Friend WithEvents btnPreviousNew As System.Windows.Forms.Button
    Friend WithEvents btnNextNew As System.Windows.Forms.Button
    Friend WithEvents btnSkipNew As System.Windows.Forms.Button

    ''' <summary>
    ''' The initializer runs before the constructor body, so this object already exists when the
    ''' designer setup executes.
    ''' </summary>
    Dim OTrans As New clsDataStore.Access.Transaction
    ''' <summary>
    ''' Dim at class level is Private and starts at 0 until assigned.
    ''' </summary>
    Dim wl_HlID As Long
    Private odt_Employee As DataTable
End Class
