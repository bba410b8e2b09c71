' Stand-in for the Infragistics WinForms library (not served by any registry here):
' Infragistics.Win.UltraWinExplorerBar. A list bar: a header per visible group, the selected group's container shown
' under its header; a click on a header selects that group. Called members only; written from the callers.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinExplorerBar

    Public Enum GroupStyle
        [Default] = 0
        LargeImages
        SmallImages
        LargeImagesWithText
        SmallImagesWithText
        ControlContainer
        OutlookNavigatorLarge
    End Enum

    Public Enum UltraExplorerBarStyle
        ExplorerBar = 0
        Listbar
        Toolbox
        OutlookNavigator
        VisualStudio2005Toolbox
    End Enum

    Public Class GroupAppearances
        Public Property ActiveAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property SelectedHeaderAppearance As Appearance
    End Class

    Public Class UltraExplorerBarGroupSettings
        Private ReadOnly mAppearancesSmall As New GroupAppearances()

        Public ReadOnly Property AppearancesSmall As GroupAppearances
            Get
                Return mAppearancesSmall
            End Get
        End Property

        Public Property HeaderButtonStyle As UIElementButtonStyle
        ''' <summary>
        ''' Style and HeaderButtonStyle are only stored here, so every group just shows its
        ''' Container panel; in the library, the image styles list items and only ControlContainer
        ''' shows a container.
        ''' </summary>
        Public Property Style As GroupStyle
    End Class

    ''' <summary>The panel a group shows while it is the selected group.</summary>
    Public Class UltraExplorerBarContainerControl
        Inherits Panel
    End Class

    Public Class UltraExplorerBarGroup
        Private mVisible As Boolean = True
        Private mText As String = ""
        Friend Owner As UltraExplorerBar

        Public Property Container As UltraExplorerBarContainerControl
        ''' <summary>
        ''' Expanded is only stored and never collapses a group, unlike the library, where it opens
        ''' or closes the group in explorer-bar style.
        ''' </summary>
        Public Property Expanded As Boolean = True

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
                If Owner IsNot Nothing Then Owner.LayoutGroups()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Owner IsNot Nothing Then Owner.LayoutGroups()
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedGroup Is Me
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Owner IsNot Nothing Then Owner.SelectedGroup = Me
            End Set
        End Property
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Inherits List(Of UltraExplorerBarGroup)

        Private ReadOnly mOwner As UltraExplorerBar

        Friend Sub New(ByVal owner As UltraExplorerBar)
            mOwner = owner
        End Sub

        Public Shadows Sub AddRange(ByVal groups As UltraExplorerBarGroup())
            For Each g As UltraExplorerBarGroup In groups
                g.Owner = mOwner
                MyBase.Add(g)
            Next
            mOwner.LayoutGroups()
        End Sub
    End Class

    ''' <summary>Shows a header per visible group and the selected group's container below its header.</summary>
    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mGroups As UltraExplorerBarGroupsCollection
        Private ReadOnly mGroupSettings As New UltraExplorerBarGroupSettings()
        Private ReadOnly mHeaders As New List(Of KeyValuePair(Of UltraExplorerBarGroup, Rectangle))
        Private mSelected As UltraExplorerBarGroup
        Private mInit As Boolean

        Public Event SelectedGroupChanged As EventHandler

        Public Sub New()
            mGroups = New UltraExplorerBarGroupsCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property Appearance As Appearance
        ''' <summary>
        ''' These three are only stored, so no overflow button area, splitter or default context
        ''' menu is ever drawn or shown; in the library, ShowDefaultContextMenu gives groups a
        ''' right-click menu.
        ''' </summary>
        Public Property NavigationOverflowButtonAreaAppearance As Appearance
        Public Property NavigationSplitterAppearance As Appearance
        Public Property ShowDefaultContextMenu As Boolean
        ''' <summary>
        ''' Style is only stored, so the bar always lays out and draws as a list bar with one open
        ''' group, whereas in the library this value picks among explorer-bar, list-bar, toolbox and
        ''' navigator layouts.
        ''' </summary>
        Public Property Style As UltraExplorerBarStyle

        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
            Get
                Return mGroups
            End Get
        End Property

        Public ReadOnly Property GroupSettings As UltraExplorerBarGroupSettings
            Get
                Return mGroupSettings
            End Get
        End Property

        Public ReadOnly Property HeaderHeight As Integer
            Get
                Return Font.Height + 12
            End Get
        End Property

        Public Property SelectedGroup As UltraExplorerBarGroup
            Get
                Return mSelected
            End Get
            Set(ByVal value As UltraExplorerBarGroup)
                If value Is mSelected Then Exit Property
                mSelected = value
                LayoutGroups()
                RaiseEvent SelectedGroupChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ' Header rectangles: the groups up to the selected one at the top, its container under them, the rest at
        ' the bottom. Only the selected group's container is visible.
        Friend Sub LayoutGroups()
            If mInit Then Exit Sub
            Dim shown As New List(Of UltraExplorerBarGroup)
            For Each g As UltraExplorerBarGroup In mGroups
                If g.Visible Then shown.Add(g)
            Next
            If mSelected IsNot Nothing AndAlso Not shown.Contains(mSelected) Then mSelected = Nothing
            If mSelected Is Nothing AndAlso shown.Count > 0 Then mSelected = shown(0)
            mHeaders.Clear()
            Dim h As Integer = HeaderHeight
            Dim selIndex As Integer = shown.IndexOf(mSelected)
            Dim y As Integer = 0
            For i As Integer = 0 To selIndex
                mHeaders.Add(New KeyValuePair(Of UltraExplorerBarGroup, Rectangle)(shown(i), New Rectangle(0, y, Width, h)))
                y += h
            Next
            Dim bottom As Integer = Height - (shown.Count - selIndex - 1) * h
            For i As Integer = selIndex + 1 To shown.Count - 1
                mHeaders.Add(New KeyValuePair(Of UltraExplorerBarGroup, Rectangle)(shown(i), New Rectangle(0, bottom + (i - selIndex - 1) * h, Width, h)))
            Next
            For Each g As UltraExplorerBarGroup In mGroups
                If g.Container Is Nothing Then Continue For
                If g Is mSelected Then
                    g.Container.Bounds = New Rectangle(1, y, Math.Max(Width - 2, 0), Math.Max(bottom - y, 0))
                    g.Container.Visible = True
                Else
                    g.Container.Visible = False
                End If
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            LayoutGroups()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            LayoutGroups()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            For Each kv As KeyValuePair(Of UltraExplorerBarGroup, Rectangle) In mHeaders
                If kv.Value.Contains(e.Location) Then
                    SelectedGroup = kv.Key
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Appearance IsNot Nothing Then Appearance.PaintBackground(e.Graphics, ClientRectangle, Color.Empty)
            Dim looks As GroupAppearances = mGroupSettings.AppearancesSmall
            For Each kv As KeyValuePair(Of UltraExplorerBarGroup, Rectangle) In mHeaders
                Dim look As Appearance = If(kv.Key Is mSelected, If(looks.SelectedHeaderAppearance, looks.HeaderAppearance), looks.HeaderAppearance)
                If look IsNot Nothing Then
                    look.PaintBackground(e.Graphics, kv.Value, SystemColors.Control)
                Else
                    e.Graphics.FillRectangle(SystemBrushes.Control, kv.Value)
                End If
                Dim fore As Color = If(look IsNot Nothing AndAlso Not look.ForeColor.IsEmpty, look.ForeColor, ForeColor)
                Dim f As Font = If(look IsNot Nothing, look.FontData.CreateFont(Font), Font)
                Dim r As Rectangle = kv.Value
                TextRenderer.DrawText(e.Graphics, kv.Key.Text, f, New Rectangle(r.X + 6, r.Y, r.Width - 6, r.Height), fore,
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                If f IsNot Font Then f.Dispose()
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
            Next
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            LayoutGroups()
        End Sub
    End Class

End Namespace
