' Stand-in for the Infragistics WinForms library (not served by any registry here):
' Infragistics.Win.UltraWinEditors.UltraTextEditor (a text box) and
' Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor (shows formatted-text markup as its text).
' Called members only; written from the callers.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>A text box taking its colours and font from its appearance.</summary>
    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize

        Private mAppearance As Appearance

        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean

        Public Property Appearance As Appearance
            Get
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = value
                If value IsNot Nothing Then value.ApplyTo(Me)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mAppearance IsNot Nothing Then mAppearance.ApplyTo(Me)
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.FormattedLinkLabel

    ''' <summary>Shows formatted-text markup (XHTML-like tags) as read-only text, line breaks kept.</summary>
    Public Class UltraFormattedTextEditor
        Inherits RichTextBox

        Private mValue As Object
        Private mAppearance As Appearance

        Public Sub New()
            BorderStyle = System.Windows.Forms.BorderStyle.None
        End Sub

        Public Property Appearance As Appearance
            Get
                Return mAppearance
            End Get
            Set(ByVal value As Appearance)
                mAppearance = value
                If value IsNot Nothing Then value.ApplyTo(Me)
            End Set
        End Property

        ''' <summary>The markup; the control shows its text.</summary>
        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
                Text = ToPlainText(If(value Is Nothing, "", value.ToString()))
            End Set
        End Property

        Private Shared Function ToPlainText(ByVal markup As String) As String
            Dim s As String = System.Text.RegularExpressions.Regex.Replace(markup, "<\s*(br|/p|/li|/div)\s*/?\s*>", vbCrLf,
                                                                   System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            s = System.Text.RegularExpressions.Regex.Replace(s, "<\s*li\s*/?>", "  - ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            s = System.Text.RegularExpressions.Regex.Replace(s, "<[^>]*>", "")
            Return System.Net.WebUtility.HtmlDecode(s)
        End Function
    End Class

End Namespace
