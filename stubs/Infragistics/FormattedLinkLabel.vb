' Stands in for Infragistics.Win.FormattedLinkLabel (Infragistics NetAdvantage for Windows Forms:
' UltraFormattedTextEditor). Written from the EQMS callers (frmWizard): a read-only display of
' its Value; the formatting markup in the value is dropped and the plain text is shown.
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace Infragistics.Win.FormattedLinkLabel

    Public Class UltraFormattedTextEditor
        Inherits Control

        Private mValue As Object
        Private mAppearance As Appearance

        Public Property [ReadOnly] As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(value As Appearance)
                mAppearance = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The formatted text; Text gives it back without the markup.</summary>
        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                mValue = value
                MyBase.Text = PlainText(If(value Is Nothing, "", value.ToString()))
                Invalidate()
            End Set
        End Property

        Private Shared Function PlainText(markup As String) As String
            Dim s As String = Regex.Replace(markup, "<br\s*/?>|</p>", vbCrLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "<[^>]*>", "")
            s = s.Replace("&nbsp;", " ").Replace("&lt;", "<").Replace("&gt;", ">").Replace("&quot;", """").Replace("&amp;", "&")
            Return s
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            FillBack(e.Graphics, ClientRectangle, mAppearance, BackColor)
            DrawText(e.Graphics, New Rectangle(2, 2, Width - 4, Height - 4), Text, FontOf(mAppearance, Font),
                     ForeOf(mAppearance, ForeColor), StringAlignment.Near, StringAlignment.Near)
        End Sub
    End Class

End Namespace
