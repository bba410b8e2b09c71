' Declares part of the organization timesheet form: its per-instance fields, a constructor that
' builds the designer layout, and disposal of the designer component container.
Imports TimeTracker.Enums
Imports TimeTracker.Shared.Utility
Imports Microsoft.Office.Interop
Imports ZipHelper
Imports TimeTracker.Shared.Constants

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrganizationTimesheet
    Inherits System.Windows.Forms.Form
    Implements IMaster

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variable Declaration"

#Region "Data Table declaration"
    ''' <summary>
    ''' Created along with the form, so it is never Nothing, though it starts with no columns or
    ''' rows.
    ''' </summary>
    Private odt_LeaveDate As New DataTable

#End Region

#Region "Integer Declaration"
    Private wl_ProID As Long

#End Region

#Region "Long Variables"

#End Region


#Region "Double Variables"
#End Region


#Region "Boolean Variables"
#End Region

#Region " Double Variables "
#End Region

#Region " Appointment Declared "
#End Region

#End Region

#Region "Variable Declaration for Manager Group rights"
    Private wb_Delete As Boolean
#End Region

#Region "Variable Decalration for Custom Attributes"

#End Region

#Region "Variable for Coloring the Dates"

#End Region

    ''' <summary>
    ''' Builds the designer-defined controls and layout when the form is created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' A False disposing value means the call comes from finalization, so the managed
            ' components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
