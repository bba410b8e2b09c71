' Stand-in for the Infragistics WinForms library (not served by any registry here):
' Infragistics.Win.UltraWinTabControl and Infragistics.Win.UltraWinTabs.TabStyle. A tab strip over the selected
' tab's page; tabs are found by key (Tabs("key")) or by position (VisibleTabs(i)). Called members only; written
' from the callers.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinTabs

    Public Enum TabStyle
        [Default] = 0
        Flat
        PropertyPage
        StateButtons
        VisualStudio
        Excel
        ExcelDropDown
        ExcelOutlook
        ButtonTab
        VisualStudio2005
        IE7Selection
        ToolButtonApplication
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinTabControl

    Public Enum UltraTabControlStyle
        [Default] = 0
        Wizard
        Flat
        Excel
        PropertyPage
        StateButtons
        VisualStudio
        Office2007Ribbon
    End Enum

    Public Enum ViewStyle
        [Default] = 0
        Standard
        Office2003
        VisualStudio2005
        Office2007
    End Enum

    ''' <summary>The page a tab shows while selected.</summary>
    Public Class UltraTabPageControl
        Inherits Panel
    End Class

    ''' <summary>The page whose controls show on every tab.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class UltraTab
        Private mVisible As Boolean = True
        Private mText As String = ""
        Friend Owner As UltraTabControl

        Public Property Key As String = ""
        Public Property TabPage As UltraTabPageControl

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
                If Owner IsNot Nothing Then Owner.LayoutTabs()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Owner IsNot Nothing Then Owner.LayoutTabs()
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Owner IsNot Nothing Then Owner.SelectedTab = Me
            End Set
        End Property
    End Class

    ''' <summary>The tabs in designer order; Item takes a key or a position.</summary>
    Public Class UltraTabsCollection
        Inherits List(Of UltraTab)

        Private ReadOnly mOwner As UltraTabControl

        Friend Sub New(ByVal owner As UltraTabControl)
            mOwner = owner
        End Sub

        Public Shadows Sub AddRange(ByVal tabs As UltraTab())
            For Each t As UltraTab In tabs
                t.Owner = mOwner
                MyBase.Add(t)
            Next
            mOwner.LayoutTabs()
        End Sub

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As UltraTab
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        ''' <summary>The tab with the key; a key no tab has throws.</summary>
        Default Public Shadows ReadOnly Property Item(ByVal key As String) As UltraTab
            Get
                For Each t As UltraTab In Me
                    If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return t
                Next
                Throw New ArgumentException("Key not found: " & key, "key")
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The tabs by fixed position (the callers rely on it): hiding a tab keeps the others at their places, and a
    ''' hidden tab stays reachable so that it can be shown again.
    ''' </summary>
    Public Class VisibleTabsCollection
        Private ReadOnly mTabs As UltraTabsCollection

        Friend Sub New(ByVal tabs As UltraTabsCollection)
            mTabs = tabs
        End Sub

        ''' <summary>
        ''' Position i gives the i-th tab of all the tabs, hidden ones included, unlike
        ''' Infragistics, whose VisibleTabs holds only the tabs that are shown, in display order, so
        ''' that there a hidden tab takes no position.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraTab
            Get
                Return mTabs(index)
            End Get
        End Property

        ''' <summary>
        ''' Counts hidden tabs as well, unlike Infragistics, where VisibleTabs.Count counts only the
        ''' tabs that are shown.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return mTabs.Count
            End Get
        End Property
    End Class

    ''' <summary>A strip of tab headers over the page of the selected tab; a click on a header selects its tab.</summary>
    Public Class UltraTabControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mTabs As UltraTabsCollection
        Private ReadOnly mVisibleTabs As VisibleTabsCollection
        Private ReadOnly mHeaders As New List(Of KeyValuePair(Of UltraTab, Rectangle))
        Private mShared As List(Of Control)
        Private mSelected As UltraTab
        Private mInit As Boolean

        Public Event SelectedTabChanged As EventHandler

        Public Sub New()
            mTabs = New UltraTabsCollection(Me)
            mVisibleTabs = New VisibleTabsCollection(mTabs)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property ActiveTabAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property ClientAreaAppearance As Appearance
        Public Property HotTrackAppearance As Appearance
        Public Property SelectedTabAppearance As Appearance
        Public Property TabHeaderAreaAppearance As Appearance
        Public Property SharedControlsPage As UltraTabSharedControlsPage
        Public Property SpaceAfterTabs As DefaultableInteger
        Public Property Style As UltraTabControlStyle
        Public Property TabPadding As Size = New Size(6, 2)
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property ViewStyle As ViewStyle

        Public ReadOnly Property Tabs As UltraTabsCollection
            Get
                Return mTabs
            End Get
        End Property

        Public ReadOnly Property VisibleTabs As VisibleTabsCollection
            Get
                Return mVisibleTabs
            End Get
        End Property

        Public ReadOnly Property HeaderHeight As Integer
            Get
                Return Font.Height + 2 * TabPadding.Height + 5
            End Get
        End Property

        Public Property SelectedTab As UltraTab
            Get
                Return mSelected
            End Get
            Set(ByVal value As UltraTab)
                If value Is mSelected Then Exit Property
                If value IsNot Nothing AndAlso Not value.Visible Then Exit Property
                mSelected = value
                LayoutTabs()
                RaiseEvent SelectedTabChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ' Lays out the headers of the visible tabs, shows the selected tab's page (with the shared controls on it)
        ' in the client area and hides the other pages.
        Friend Sub LayoutTabs()
            If mInit Then Exit Sub
            If mSelected IsNot Nothing AndAlso (Not mSelected.Visible OrElse Not mTabs.Contains(mSelected)) Then mSelected = Nothing
            If mSelected Is Nothing Then mSelected = mTabs.FirstOrDefault(Function(t) t.Visible)
            mHeaders.Clear()
            Dim x As Integer = 0
            Dim h As Integer = HeaderHeight
            For Each t As UltraTab In mTabs
                If Not t.Visible Then Continue For
                Dim w As Integer = TextRenderer.MeasureText(t.Text, Font).Width + 2 * TabPadding.Width + 4
                mHeaders.Add(New KeyValuePair(Of UltraTab, Rectangle)(t, New Rectangle(x, 0, w, h)))
                x += w
            Next
            Dim client As New Rectangle(1, h, Math.Max(Width - 2, 0), Math.Max(Height - h - 1, 0))
            For Each t As UltraTab In mTabs
                If t.TabPage Is Nothing Then Continue For
                If t Is mSelected Then
                    t.TabPage.Bounds = client
                    t.TabPage.Visible = True
                    If mShared IsNot Nothing Then
                        For Each c As Control In mShared
                            t.TabPage.Controls.Add(c)
                            c.BringToFront()
                        Next
                    End If
                Else
                    t.TabPage.Visible = False
                End If
            Next
            If SharedControlsPage IsNot Nothing Then SharedControlsPage.Visible = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            LayoutTabs()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            LayoutTabs()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            For Each kv As KeyValuePair(Of UltraTab, Rectangle) In mHeaders
                If kv.Value.Contains(e.Location) Then
                    SelectedTab = kv.Key
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim h As Integer = HeaderHeight
            If TabHeaderAreaAppearance IsNot Nothing Then TabHeaderAreaAppearance.PaintBackground(g, New Rectangle(0, 0, Width, h), Color.Empty)
            For Each kv As KeyValuePair(Of UltraTab, Rectangle) In mHeaders
                Dim r As Rectangle = kv.Value
                Dim look As Appearance = If(kv.Key Is mSelected, If(SelectedTabAppearance, ActiveTabAppearance), Appearance)
                If kv.Key IsNot mSelected Then r = New Rectangle(r.X, r.Y + 2, r.Width, r.Height - 2)
                If look IsNot Nothing Then
                    look.PaintBackground(g, r, SystemColors.Control)
                Else
                    g.FillRectangle(If(kv.Key Is mSelected, SystemBrushes.Window, SystemBrushes.Control), r)
                End If
                Dim fore As Color = If(look IsNot Nothing AndAlso Not look.ForeColor.IsEmpty, look.ForeColor, ForeColor)
                Dim f As Font = If(look IsNot Nothing, look.FontData.CreateFont(Font), Font)
                TextRenderer.DrawText(g, kv.Key.Text, f, r, fore, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                If f IsNot Font Then f.Dispose()
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
            Next
            g.DrawRectangle(SystemPens.ControlDark, 0, h - 1, Width - 1, Height - h)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            If SharedControlsPage IsNot Nothing AndAlso mShared Is Nothing Then
                mShared = New List(Of Control)(SharedControlsPage.Controls.Cast(Of Control)())
            End If
            LayoutTabs()
        End Sub
    End Class

End Namespace
