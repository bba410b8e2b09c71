Imports System.Data.SqlClient
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every menu field below is declared without New, so each holds Nothing until it is assigned.
    ''' InitializeComponent runs before any other constructor code, so no later code can reach a
    ''' menu item too early.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is always disposed, even if releasing the
        ' component container throws an exception.
        Try
            ' A disposing value of False means the call came from the finalizer. Other managed
            ' objects must not be touched then, so the container is released only on an explicit
            ' Dispose. The Nothing check covers a form whose container was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last, after this form's own resources are released, so the base class
            ' still tears down its window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This table is created together with the form and starts with no columns and no rows. It is
    ''' not part of the components container, so the Dispose override above does not release it.
    ''' </summary>
    Private odt_Popup As New DataTable

End Class
