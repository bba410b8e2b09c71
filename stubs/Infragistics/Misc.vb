' Stand-in for the Infragistics WinForms library (not served by any registry here): Infragistics.Win.Misc group
' boxes (a framed group box, and an expandable one that opens and closes on a header click) and
' Infragistics.Win.UltraWinScrollBar.ScrollBarLook. Called members only; written from the callers.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.Misc

    ''' <summary>
    ''' Imitates the Infragistics group boxes on the plain WinForms GroupBox and Panel. The
    ''' expandable box draws its own header, expansion sign, caption and border, and resizes itself
    ''' between ExpandedSize and the header height; many of the style properties are only stored.
    ''' </summary>
    Public Enum GroupBoxBorderStyle
        [Default] = 0
        None
        Etched
        RectangularSolid
        RectangularRaised
        RoundedSolid
        RoundedRectangle3D
        Rounded4
        RoundedFlat
        Office2003
        Office2007
        Office2003Ribbon
        Alpha
        RaisedInner
        Custom
    End Enum

    Public Enum GroupBoxHeaderPosition
        [Default] = 0
        TopLeft
        TopCenter
        TopMid
        RightTop
        BottomRight
        LeftTop
        AtLeftTop
        CenterCenter
        TopInsideLeft
        InsetFromTopLeft
        LeftOutsideBorder
        RightOutsideBorder
        RemoveBorders
        Custom
    End Enum

    Public Enum GroupBoxExpansionIndicator
        [Default] = 0
        None
        Near
        Far
        CheckBox
        ButtonWithText
    End Enum

    Public Enum GroupBoxHeaderClickAction
        [Default] = 0
        None
        ToggleExpansion
        ToggleExpandCollapse
        AnywhereInHeader
    End Enum

    Public Enum GroupBoxViewStyle
        [Default] = 0
        Standard
        Office2003
        XPExplorerBar
        Office2007
    End Enum

    ''' <summary>A framed box that shows its child controls; the appearance paints its background.</summary>
    Public Class UltraGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property Appearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Shadows Property BorderStyle As GroupBoxBorderStyle
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderPosition As GroupBoxHeaderPosition

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            If Appearance IsNot Nothing Then Appearance.PaintBackground(e.Graphics, ClientRectangle, Color.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

    ''' <summary>The panel an UltraExpandableGroupBox shows under its header while expanded.</summary>
    Public Class UltraExpandableGroupBoxPanel
        Inherits Panel
    End Class

    ''' <summary>A group box with a header; a click on the header expands (to ExpandedSize) or collapses it.</summary>
    Public Class UltraExpandableGroupBox
        Inherits Panel
        Implements ISupportInitialize

        Private mExpanded As Boolean = True
        Private mExpandedSize As Size = Size.Empty
        Private mInit As Boolean
        Private mApplying As Boolean

        Public Event ExpandedStateChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            UpdatePadding()
        End Sub

        Public Property Appearance As Appearance
        Public Property ContentAreaAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderCollapsedAppearance As Appearance
        Public Property HeaderExpandedAppearance As Appearance
        ''' <summary>
        ''' In this stub, HeaderHotTrackingAppearance, ExpansionIndicator and ViewStyle are stored
        ''' but never read, so they change nothing that is drawn; in the library they style the
        ''' header.
        ''' </summary>
        Public Property HeaderHotTrackingAppearance As Appearance
        Public Property ExpansionIndicator As GroupBoxExpansionIndicator
        Public Property ExpansionIndicatorCollapsed As Image
        Public Property ExpansionIndicatorExpanded As Image
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderClickAction As GroupBoxHeaderClickAction
        Public Property ViewStyle As GroupBoxViewStyle

        <Browsable(True)> Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property HeaderHeight As Integer
            Get
                Return Math.Max(Font.Height + 15, 24)
            End Get
        End Property

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(ByVal value As Boolean)
                If value = mExpanded Then Exit Property
                mExpanded = value
                If Not mInit Then
                    ApplyState()
                    RaiseEvent ExpandedStateChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        ''' <summary>The size the box takes while expanded.</summary>
        Public Property ExpandedSize As Size
            Get
                If mExpandedSize.IsEmpty Then Return Size
                Return mExpandedSize
            End Get
            Set(ByVal value As Size)
                mExpandedSize = value
                If mExpanded AndAlso Not mInit Then ApplyState()
            End Set
        End Property

        Private Sub UpdatePadding()
            Padding = New Padding(3, HeaderHeight, 3, 3)
        End Sub

        Private Sub ApplyState()
            mApplying = True
            Try
                UpdatePadding()
                If mExpanded Then
                    Size = ExpandedSize
                Else
                    Size = New Size(ExpandedSize.Width, HeaderHeight)
                End If
                For Each c As Control In Controls
                    If TypeOf c Is UltraExpandableGroupBoxPanel Then c.Visible = mExpanded
                Next
            Finally
                mApplying = False
            End Try
            Invalidate()
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is UltraExpandableGroupBoxPanel Then
                e.Control.Dock = DockStyle.Fill
                e.Control.Visible = mExpanded
            End If
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdatePadding()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            ' A size given while expanded (by the designer or the code) is the expanded size.
            If mExpanded AndAlso Not mInit AndAlso Not mApplying Then mExpandedSize = Size
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            ' A left-button release anywhere above HeaderHeight always toggles Expanded here,
            ' whatever HeaderClickAction holds; in the library, HeaderClickAction decides whether
            ' a header click toggles the box.
            If e.Button = MouseButtons.Left AndAlso e.Y < HeaderHeight Then Expanded = Not Expanded
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim header As New Rectangle(0, 0, Width, HeaderHeight)
            Dim content As New Rectangle(0, HeaderHeight, Width, Height - HeaderHeight)
            Dim body As Appearance = If(ContentAreaAppearance, Appearance)
            If mExpanded AndAlso body IsNot Nothing Then body.PaintBackground(g, content, Color.Empty)
            Dim look As Appearance = If(mExpanded, HeaderExpandedAppearance, HeaderCollapsedAppearance)
            If look Is Nothing OrElse look.BackColor.IsEmpty Then look = If(HeaderAppearance, look)
            If look IsNot Nothing Then
                look.PaintBackground(g, header, SystemColors.Control)
            Else
                g.FillRectangle(SystemBrushes.Control, header)
            End If
            Dim x As Integer = 4
            Dim indicator As Image = If(mExpanded, ExpansionIndicatorExpanded, ExpansionIndicatorCollapsed)
            If indicator IsNot Nothing Then
                Dim h As Integer = Math.Min(indicator.Height, HeaderHeight - 4)
                Dim w As Integer = If(indicator.Height > 0, indicator.Width * h \ indicator.Height, h)
                g.DrawImage(indicator, New Rectangle(x, (HeaderHeight - h) \ 2, w, h))
                x += w + 4
            Else
                g.DrawString(If(mExpanded, "-", "+"), Font, SystemBrushes.ControlText, x, (HeaderHeight - Font.Height) \ 2)
                x += 14
            End If
            Dim fore As Color = If(look IsNot Nothing AndAlso Not look.ForeColor.IsEmpty, look.ForeColor, ForeColor)
            Dim f As Font = If(look IsNot Nothing, look.FontData.CreateFont(Font), Font)
            TextRenderer.DrawText(g, Text, f, New Rectangle(x, 0, Width - x, HeaderHeight), fore,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            If f IsNot Font Then f.Dispose()
            ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            If mExpanded Then g.DrawLine(SystemPens.ControlDark, 0, HeaderHeight - 1, Width, HeaderHeight - 1)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            ApplyState()
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinScrollBar

    Public Enum ScrollBarViewStyle
        [Default] = 0
        Standard
        Office2003
        VisualStudio2005
        Office2007
    End Enum

    ''' <summary>Look settings of a scroll bar (the calendar look keeps one).</summary>
    Public Class ScrollBarLook
        Public Property Appearance As Appearance
        Public Property TrackAppearance As Appearance
        Public Property ViewStyle As ScrollBarViewStyle
    End Class

End Namespace
