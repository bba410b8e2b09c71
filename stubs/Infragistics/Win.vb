' Stand-in for the Infragistics WinForms library (not served by any registry here): the Infragistics.Win core
' types the program's files use (Appearance with its font data, DefaultableBoolean/Integer and the style enums).
' Called members only; written from the callers.
Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum Alpha
        [Default] = 0
        Opaque = 1
        Transparent = 2
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default] = 0
        Standard
        Office2000
        OfficeXP
        Office2003
        VisualStudio2005
        Office2007
    End Enum

    Public Enum GradientAlignment
        [Default] = 0
        Element
        Client
        Container
        Form
    End Enum

    Public Enum GradientStyle
        [Default] = 0
        None
        Vertical
        Horizontal
        BackwardDiagonal
        ForwardDiagonal
        Elliptical
        Rectangular
        Circular
        VerticalBump
        HorizontalBump
        Rounded
        VerticalWithGlassTop50
        GlassTop50
        GlassTop37
        GlassTop20
        GlassTop37Bright
        GlassLeft37
        HorizontalBurst
        VerticalSolid
    End Enum

    Public Enum HeaderStyle
        [Default] = 0
        Standard
        WindowsXPCommand
        XPThemed
    End Enum

    Public Enum TextTrimming
        [Default] = 0
        None
        Character
        Word
        EllipsisCharacter
        EllipsisWord
        EllipsisPath
    End Enum

    Public Enum UIElementBorderStyle
        [Default] = 0
        None
        Solid
        Dashed
        Dotted
        Inset
        InsetSoft
        Raised
        RaisedSoft
        Etched
        Rounded1
        Rounded1Etched
        Rounded3
        Rounded4
        RoundedFlat
        TwoColor
    End Enum

    Public Enum UIElementButtonStyle
        [Default] = 0
        Button
        Button3D
        ButtonSoft
        Flat
        FlatBorderless
        PopupBorderless
        PopupSoft
        Popup3DBorderless
        Borderless
        Office2003ToolbarButton
        WindowsXPCommandButton
        Office2007ToolbarButton
        Office2007
        Alternate
        AutoWithoutHotTracking
        ButtonSoftExtended
        FlatButton
        VisualStudio2005
        Windows7CaptionButton
        WindowsVistaButton
    End Enum

    ''' <summary>Structure holding an integer that may be left at its default.</summary>
    Public Structure DefaultableInteger
        Private ReadOnly mValue As Integer
        Private ReadOnly mSet As Boolean

        Public Sub New(ByVal value As Integer)
            mValue = value
            mSet = True
        End Sub

        Public ReadOnly Property Value As Integer
            Get
                Return mValue
            End Get
        End Property

        Public ReadOnly Property IsDefault As Boolean
            Get
                Return Not mSet
            End Get
        End Property
    End Structure

    ''' <summary>Font settings of an Appearance; the designers write them as strings.</summary>
    Public Class FontData
        Public Property Bold As DefaultableBoolean
        Public Property Italic As DefaultableBoolean
        Public Property Strikeout As DefaultableBoolean
        Public Property Underline As DefaultableBoolean
        Public Property Name As String
        Public Property SizeInPoints As Single

        Public Property BoldAsString As String
            Get
                Return Bold.ToString()
            End Get
            Set(ByVal value As String)
                Bold = ParseBool(value)
            End Set
        End Property

        Public Property ItalicAsString As String
            Get
                Return Italic.ToString()
            End Get
            Set(ByVal value As String)
                Italic = ParseBool(value)
            End Set
        End Property

        Public Property StrikeoutAsString As String
            Get
                Return Strikeout.ToString()
            End Get
            Set(ByVal value As String)
                Strikeout = ParseBool(value)
            End Set
        End Property

        Public Property UnderlineAsString As String
            Get
                Return Underline.ToString()
            End Get
            Set(ByVal value As String)
                Underline = ParseBool(value)
            End Set
        End Property

        Private Shared Function ParseBool(ByVal value As String) As DefaultableBoolean
            Select Case LCase(Trim(value))
                Case "true" : Return DefaultableBoolean.True
                Case "false" : Return DefaultableBoolean.False
                Case Else : Return DefaultableBoolean.Default
            End Select
        End Function

        ''' <summary>The font these settings make from a base font (the base where nothing is set).</summary>
        Public Function CreateFont(ByVal baseFont As Font) As Font
            If baseFont Is Nothing Then baseFont = Control.DefaultFont
            Dim style As FontStyle = baseFont.Style
            style = Flag(style, FontStyle.Bold, Bold)
            style = Flag(style, FontStyle.Italic, Italic)
            style = Flag(style, FontStyle.Strikeout, Strikeout)
            style = Flag(style, FontStyle.Underline, Underline)
            Dim family As String = If(String.IsNullOrEmpty(Name), baseFont.FontFamily.Name, Name)
            Dim size As Single = If(SizeInPoints > 0, SizeInPoints, baseFont.SizeInPoints)
            If style = baseFont.Style AndAlso family = baseFont.FontFamily.Name AndAlso size = baseFont.SizeInPoints Then Return baseFont
            Return New Font(family, size, style, GraphicsUnit.Point)
        End Function

        Private Shared Function Flag(ByVal style As FontStyle, ByVal f As FontStyle, ByVal value As DefaultableBoolean) As FontStyle
            If value = DefaultableBoolean.True Then Return style Or f
            If value = DefaultableBoolean.False Then Return style And Not f
            Return style
        End Function
    End Class

    ''' <summary>Look of an element: colours, gradient, border, font and image.</summary>
    Public Class Appearance
        Private ReadOnly mFontData As New FontData()

        Public Sub New()
        End Sub

        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BorderAlpha As Alpha
        Public Property TextTrimming As TextTrimming
        Public Property TextHAlignAsString As String
        Public Property Image As Object

        Public ReadOnly Property FontData As FontData
            Get
                Return mFontData
            End Get
        End Property

        ''' <summary>Fills a rectangle with the back colour(s), drawing the gradient the style asks for.</summary>
        Public Sub PaintBackground(ByVal g As Graphics, ByVal rect As Rectangle, ByVal fallback As Color)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Exit Sub
            Dim c1 As Color = If(BackColor.IsEmpty, fallback, BackColor)
            If c1.IsEmpty OrElse c1 = Color.Transparent Then Exit Sub
            Dim c2 As Color = If(BackColor2.IsEmpty, c1, BackColor2)
            If c2 = c1 OrElse BackGradientStyle = GradientStyle.None OrElse BackGradientStyle = GradientStyle.Default Then
                Using b As New SolidBrush(c1)
                    g.FillRectangle(b, rect)
                End Using
                Exit Sub
            End If
            ' Styles with no case below, such as Elliptical, Circular, Rectangular and most of the
            ' glass styles, fall back to a plain vertical two-colour gradient in this stub,
            ' whereas Infragistics draws those shapes and glass effects.
            Dim mode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Vertical
            Select Case BackGradientStyle
                Case GradientStyle.Horizontal, GradientStyle.HorizontalBump, GradientStyle.GlassLeft37, GradientStyle.HorizontalBurst
                    mode = Drawing2D.LinearGradientMode.Horizontal
                Case GradientStyle.BackwardDiagonal
                    mode = Drawing2D.LinearGradientMode.BackwardDiagonal
                Case GradientStyle.ForwardDiagonal
                    mode = Drawing2D.LinearGradientMode.ForwardDiagonal
            End Select
            Using b As New Drawing2D.LinearGradientBrush(rect, c1, c2, mode)
                g.FillRectangle(b, rect)
            End Using
        End Sub

        ''' <summary>Sets the plain colours and font of this appearance on a WinForms control.</summary>
        Public Sub ApplyTo(ByVal c As Control)
            If c Is Nothing Then Exit Sub
            If Not BackColor.IsEmpty AndAlso BackColor <> Color.Transparent Then c.BackColor = BackColor
            If Not ForeColor.IsEmpty Then c.ForeColor = ForeColor
            Dim f As Font = FontData.CreateFont(c.Font)
            If f IsNot c.Font Then c.Font = f
        End Sub
    End Class

End Namespace
