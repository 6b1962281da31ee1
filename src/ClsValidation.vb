''' <summary>
''' Checks email text that may hold several addresses joined by semicolons or commas. IsValidEmail
''' checks the shape of each address, and IsVaildEmailSeperator checks only that several addresses
''' have enough separators between them. Neither method calls the other, so a caller that needs both
''' checks must call both.
''' </summary>
Public Class ClsValidation
    Public Shared Function IsValidEmail(ByVal email As String) As Boolean
        Try
            Dim allEmail As String()
            Dim fullAddr As String()
            Dim domain As String, user As String

            Dim valid As Boolean = False

            ' An empty string skips the loop and returns False. So does Nothing, because VB
            ' compares Nothing as equal to an empty string.
            If email <> "" Then
                allEmail = System.Text.RegularExpressions.Regex.Split(email, "(;|,)")

                '// more than one
                For i As Integer = 0 To allEmail.Length - 1
                    '// not more than one @ in each
                    If System.Text.RegularExpressions.Regex.Matches(allEmail(i), "@").Count > 1 Then
                        valid = False
                        Exit For
                    End If

                    '// someone@place.some
                    If System.Text.RegularExpressions.Regex.Matches(allEmail(i), "(;|,)").Count = 0 And allEmail(i) <> "" Then
                        fullAddr = allEmail(i).Split("@".ToCharArray, 2)
                        ' Exactly one at-sign gives two parts and none gives one. A space inside
                        ' the trimmed piece fails, but leading or trailing spaces pass.
                        If (fullAddr.Length = 2 And InStr(Trim(allEmail(i)), " ") = 0) Then
                            user = fullAddr(0)
                            domain = fullAddr(1)
                            ' The domain needs only one dot somewhere in it; the first piece that
                            ' fails ends the loop with False.
                            If (domain.Split(".".ToCharArray, 2).Length = 2) Then
                                valid = True
                            Else
                                valid = False
                                Exit For
                            End If
                        Else
                            valid = False
                            Exit For
                        End If
                    End If
                Next
            End If
            user = String.Empty
            domain = String.Empty
            Return valid
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Function
    Public Shared Function IsVaildEmailSeperator(ByVal email As String)
        Dim matchCount As Integer
        Dim requiredCount As Integer
        Dim valid As Boolean = True
        Try
            matchCount = System.Text.RegularExpressions.Regex.Matches(email, "@").Count
            If matchCount >= 2 Then
                requiredCount = matchCount - 1
                If System.Text.RegularExpressions.Regex.Matches(email, "(;|,)").Count < requiredCount Then
                    valid = False
                End If
            End If
            Return valid
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
