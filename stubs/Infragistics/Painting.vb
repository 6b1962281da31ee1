' Part of the stand-in for Infragistics NetAdvantage for Windows Forms: small drawing helpers
' shared by the stand-in controls (not part of the library's surface; Friend only).

Namespace Infragistics.Win

    Friend Module StandInPainting

        ''' <summary>Fills a rectangle with an Appearance's back colour(s), or the fallback colour.</summary>
        Friend Sub FillBack(g As Graphics, r As Rectangle, app As Appearance, fallback As Color)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Dim c1 As Color = fallback
            If app IsNot Nothing AndAlso Not app.BackColor.IsEmpty Then c1 = app.BackColor
            Dim c2 As Color = c1
            If app IsNot Nothing AndAlso Not app.BackColor2.IsEmpty Then c2 = app.BackColor2
            If c1 = c2 Then
                Using b As New SolidBrush(c1)
                    g.FillRectangle(b, r)
                End Using
            Else
                Using b As New Drawing2D.LinearGradientBrush(r, c1, c2, Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(b, r)
                End Using
            End If
        End Sub

        Friend Sub DrawBorder(g As Graphics, r As Rectangle, app As Appearance, fallback As Color)
            If r.Width <= 1 OrElse r.Height <= 1 Then Return
            Dim c As Color = fallback
            If app IsNot Nothing AndAlso Not app.BorderColor.IsEmpty Then c = app.BorderColor
            Using p As New Pen(c)
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
            End Using
        End Sub

        Friend Function ForeOf(app As Appearance, fallback As Color) As Color
            If app IsNot Nothing AndAlso Not app.ForeColor.IsEmpty Then Return app.ForeColor
            Return fallback
        End Function

        Friend Function FontOf(app As Appearance, baseFont As Font) As Font
            If app Is Nothing Then Return baseFont
            Dim fd As FontData = app.FontData
            Dim style As FontStyle = baseFont.Style
            If fd.Bold = DefaultableBoolean.True Then style = style Or FontStyle.Bold
            ' Only Bold, Name and SizeInPoints of the FontData are applied here; Italic, Underline
            ' and Strikeout set on an Appearance are dropped, while the library's controls draw
            ' them.
            If fd.Bold = DefaultableBoolean.False Then style = style And Not FontStyle.Bold
            Dim name As String = If(String.IsNullOrEmpty(fd.Name), baseFont.FontFamily.Name, fd.Name)
            Dim size As Single = If(fd.SizeInPoints > 0, fd.SizeInPoints, baseFont.SizeInPoints)
            If name = baseFont.FontFamily.Name AndAlso size = baseFont.SizeInPoints AndAlso style = baseFont.Style Then Return baseFont
            Try
                Return New Font(name, size, style)
            Catch ex As ArgumentException
                Return baseFont
            End Try
        End Function

        Friend Function HAlignOf(app As Appearance, fallback As StringAlignment) As StringAlignment
            If app Is Nothing OrElse String.IsNullOrEmpty(app.TextHAlignAsString) Then Return fallback
            Select Case app.TextHAlignAsString.ToLowerInvariant()
                Case "center" : Return StringAlignment.Center
                Case "right" : Return StringAlignment.Far
                Case Else : Return StringAlignment.Near
            End Select
        End Function

        Friend Function VAlignOf(app As Appearance, fallback As StringAlignment) As StringAlignment
            If app Is Nothing OrElse String.IsNullOrEmpty(app.TextVAlignAsString) Then Return fallback
            Select Case app.TextVAlignAsString.ToLowerInvariant()
                Case "middle" : Return StringAlignment.Center
                ' Any other value, including "bottom", draws text at the top in this stub; the
                ' library's Bottom alignment puts it at the bottom of the area.
                Case Else : Return StringAlignment.Near
            End Select
        End Function

        Friend Sub DrawText(g As Graphics, r As Rectangle, text As String, font As Font, color As Color,
                            h As StringAlignment, v As StringAlignment)
            If String.IsNullOrEmpty(text) OrElse r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using sf As New StringFormat()
                sf.Alignment = h
                sf.LineAlignment = v
                sf.Trimming = StringTrimming.EllipsisCharacter
                Using b As New SolidBrush(color)
                    g.DrawString(text, font, b, r, sf)
                End Using
            End Using
        End Sub

    End Module

End Namespace
