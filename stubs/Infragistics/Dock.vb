' Stand-in for the Infragistics WinForms library (not served by any registry here): Infragistics.Win.UltraWinDock.
' The dock manager keeps each pane docked and visible on its host form: the pane's control fills a window under a
' caption with the pane's text. Called members only; written from the callers.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinDock

    ''' <summary>
    ''' Keeps every pane of the dock manager docked and visible on its host, each pane's control
    ''' filling a window under a caption showing the pane's text. The pane, area and settings
    ''' classes only hold values. Setting HostControl, or calling EndInit after BeginInit, walks the
    ''' areas and their panes and builds any docking area and window that is missing.
    ''' </summary>
    Public Enum AnimationSpeed
        [Default] = 0
        Medium
        Fast
        Fastest
        UltraFast
        Slow
        StandardAnimation
        NoAnimation
    End Enum

    Public Enum CaptionStyle
        [Default] = 0
        Compact = 1
        MediumCompact = 2
        Pane = 4
        Text = 8
        Hidden = 16
        Inherit = 32
        Office2007 = 64
        Small = 128
        SmallTextWhenHorizontal = 256
        SmallTextWhenVertical = 512
        Smooth = 1024
        System = 2048
        Vertical = 4096
        VisualStudio2005 = 8192
    End Enum

    Public Enum ChildPaneStyle
        [Default] = 0
        HorizontalSplit
        VerticalSplit
        TabGroup
        SlidingGroup
    End Enum

    Public Enum DockedLocation
        DockedLeft = 0
        DockedRight
        DockedTop
        DockedBottom
        Floating
    End Enum

    ''' <summary>What a pane lets the user do, and how it looks.</summary>
    Public Class PaneSettings
        Public Property ActiveCaptionAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property CaptionAppearance As Appearance
        Public Property AllowClose As DefaultableBoolean
        Public Property AllowDockAsTab As DefaultableBoolean
        Public Property AllowDockBottom As DefaultableBoolean
        Public Property AllowDockLeft As DefaultableBoolean
        Public Property AllowDockRight As DefaultableBoolean
        Public Property AllowDockTop As DefaultableBoolean
        Public Property AllowDragging As DefaultableBoolean
        Public Property AllowFloating As DefaultableBoolean
        Public Property AllowPin As DefaultableBoolean
    End Class

    Public MustInherit Class DockablePaneBase
        Private ReadOnly mSettings As New PaneSettings()

        Public Property Text As String = ""
        Public Property Size As Size

        Public ReadOnly Property Settings As PaneSettings
            Get
                Return mSettings
            End Get
        End Property
    End Class

    ''' <summary>A pane that holds one control.</summary>
    Public Class DockableControlPane
        Inherits DockablePaneBase

        Public Sub New()
        End Sub

        Public Sub New(ByVal id As Guid, ByVal parentId As Guid, ByVal parentIndex As Integer, ByVal dockAreaId As Guid, ByVal dockAreaIndex As Integer)
        End Sub

        Public Property Control As Control
        Public Property FlyoutSize As Size
        Public Property OriginalControlBounds As Rectangle
    End Class

    Public Class DockablePanesCollection
        Inherits List(Of DockablePaneBase)
    End Class

    ''' <summary>An area docked to one side of the host that holds panes.</summary>
    Public Class DockAreaPane
        Inherits DockablePaneBase

        Private ReadOnly mPanes As New DockablePanesCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal location As DockedLocation, ByVal id As Guid)
            DockedLocation = location
        End Sub

        Public Property DockedLocation As DockedLocation
        Public Property ChildPaneStyle As ChildPaneStyle

        Public ReadOnly Property Panes As DockablePanesCollection
            Get
                Return mPanes
            End Get
        End Property
    End Class

    Public Class DockAreasCollection
        Inherits List(Of DockAreaPane)
    End Class

    ''' <summary>Keeps its panes docked on the host control, each showing its control under a caption.</summary>
    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mDockAreas As New DockAreasCollection()
        Private mHost As Control
        Private mInit As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>
        ''' These caption, button, splitter and unpinned-tab settings are stored but never read. The
        ''' caption therefore shows no close, pin or menu buttons and no splitter bars are drawn,
        ''' unlike in Infragistics.
        ''' </summary>
        Public Property AnimationSpeed As AnimationSpeed
        Public Property AutoHideDelay As Integer
        Public Property BorderStyleSplitterBars As UIElementBorderStyle
        Public Property CaptionButtonStyle As UIElementButtonStyle
        Public Property CaptionStyle As CaptionStyle
        Public Property ShowCloseButton As Boolean
        Public Property ShowDisabledButtons As Boolean
        Public Property ShowPinButton As Boolean
        Public Property ShowMenuButton As DefaultableBoolean
        Public Property SplitterBarAppearance As Appearance
        Public Property SplitterBarWidth As Integer
        Public Property UnpinnedTabAreaAppearance As Appearance
        Public Property UnpinnedTabStyle As UltraWinTabs.TabStyle

        Public ReadOnly Property DockAreas As DockAreasCollection
            Get
                Return mDockAreas
            End Get
        End Property

        Public Property HostControl As Control
            Get
                Return mHost
            End Get
            Set(ByVal value As Control)
                mHost = value
                If Not mInit Then ShowPanes()
            End Set
        End Property

        ''' <summary>The pane whose control is the given one.</summary>
        Public Function PaneFromControl(ByVal c As Control) As DockableControlPane
            For Each area As DockAreaPane In mDockAreas
                For Each p As DockablePaneBase In area.Panes
                    Dim cp As DockableControlPane = TryCast(p, DockableControlPane)
                    If cp IsNot Nothing AndAlso cp.Control Is c Then Return cp
                Next
            Next
            Return Nothing
        End Function

        ' Puts every pane's control, visible, into a captioned window docked on the host (the designer usually
        ' made those windows already; a pane without one gets a new one).
        Private Sub ShowPanes()
            If mHost Is Nothing Then Exit Sub
            For Each area As DockAreaPane In mDockAreas
                For Each p As DockablePaneBase In area.Panes
                    Dim cp As DockableControlPane = TryCast(p, DockableControlPane)
                    If cp Is Nothing OrElse cp.Control Is Nothing Then Continue For
                    Dim win As DockableWindow = TryCast(cp.Control.Parent, DockableWindow)
                    If win Is Nothing Then
                        Dim dockArea As New WindowDockingArea()
                        dockArea.Owner = Me
                        dockArea.Dock = ToDockStyle(area.DockedLocation)
                        dockArea.Size = If(area.Size.IsEmpty, New Size(200, 200), area.Size)
                        win = New DockableWindow()
                        win.Owner = Me
                        dockArea.Controls.Add(win)
                        win.Controls.Add(cp.Control)
                        mHost.Controls.Add(dockArea)
                    End If
                    If win.Owner Is Nothing Then win.Owner = Me
                    win.Dock = DockStyle.Fill
                    win.Visible = True
                    If win.Parent IsNot Nothing Then win.Parent.Visible = True
                    cp.Control.Dock = DockStyle.Fill
                    cp.Control.Visible = True
                    win.Invalidate()
                Next
            Next
        End Sub

        Private Shared Function ToDockStyle(ByVal location As DockedLocation) As DockStyle
            Select Case location
                Case DockedLocation.DockedRight : Return DockStyle.Right
                Case DockedLocation.DockedTop : Return DockStyle.Top
                Case DockedLocation.DockedBottom : Return DockStyle.Bottom
                Case Else : Return DockStyle.Left
            End Select
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            ShowPanes()
        End Sub
    End Class

    ''' <summary>Base of the controls the dock manager places on its host.</summary>
    Public Class DockManagerControl
        Inherits Panel

        Public Property Owner As UltraDockManager
    End Class

    ''' <summary>The strip docked to a side of the host that holds docked windows.</summary>
    Public Class WindowDockingArea
        Inherits DockManagerControl
    End Class

    ''' <summary>The window showing one pane: a caption with the pane's text above the pane's control.</summary>
    Public Class DockableWindow
        Inherits DockManagerControl

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            Padding = New Padding(0, CaptionHeight, 0, 0)
        End Sub

        Private ReadOnly Property CaptionHeight As Integer
            Get
                Return Font.Height + 6
            End Get
        End Property

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            Padding = New Padding(0, CaptionHeight, 0, 0)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim pane As DockableControlPane = Nothing
            If Owner IsNot Nothing Then
                For Each c As Control In Controls
                    pane = Owner.PaneFromControl(c)
                    If pane IsNot Nothing Then Exit For
                Next
            End If
            Dim caption As New Rectangle(0, 0, Width, CaptionHeight)
            Dim look As Appearance = Nothing
            If pane IsNot Nothing Then look = If(pane.Settings.CaptionAppearance, pane.Settings.ActiveCaptionAppearance)
            If look IsNot Nothing Then
                look.PaintBackground(e.Graphics, caption, SystemColors.ActiveCaption)
            Else
                e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, caption)
            End If
            Dim fore As Color = If(look IsNot Nothing AndAlso Not look.ForeColor.IsEmpty, look.ForeColor, SystemColors.ActiveCaptionText)
            Dim f As Font = If(look IsNot Nothing, look.FontData.CreateFont(Font), Font)
            If pane IsNot Nothing Then
                TextRenderer.DrawText(e.Graphics, pane.Text, f, New Rectangle(4, 0, Width - 4, CaptionHeight), fore,
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            End If
            If f IsNot Font Then f.Dispose()
        End Sub
    End Class

    ''' <summary>Where an unpinned pane would fly out; panes stay pinned here, so it stays hidden and takes no room.</summary>
    Public Class AutoHideControl
        Inherits DockManagerControl

        Public Sub New()
            Visible = False
        End Sub
    End Class

    ''' <summary>The strip on a side of the host that would list unpinned panes; panes stay pinned, so it stays empty.</summary>
    Public Class UnpinnedTabArea
        Inherits DockManagerControl
    End Class

End Namespace
