''' <summary>
''' Adapts values to one of two database branches, chosen by the global licence and edition
''' settings. One branch uses 1/0 and Getdate(), and the other uses True/False and date().
''' </summary>
Public Class ClsValueParser
    Public Shared Function BooleanValue(ByVal Value As Object) As Object
        Dim Result As Object = Nothing
        Try
            If lg_LicenseType = 3 Or lg_Edition = 4 Or lg_Edition = 7 Then
                ' DBNull counts as false. Both 1 and True count as true, and any other value
                ' counts as false.
                If IsDBNull(Value) Then Value = 0
                If (Value = True) Or (Value = 1) Then
                    Value = 1
                Else
                    Value = 0
                End If
            Else
                If IsDBNull(Value) Then Value = False
                If (Value = 1) Or (Value = True) Then
                    Value = True
                Else
                    Value = False
                End If
            End If

            Return Value

        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing the parameter here does not change the value already returned.
            Value = Nothing
        End Try
    End Function
    Public Shared Function GetdbDate() As String
        Dim dbDate As String = ""
        Try
            If lg_LicenseType = 3 Or lg_Edition = 4 Or lg_Edition = 7 Then
                dbDate = "Getdate()"
            Else
                dbDate = "date()"
            End If
            Return dbDate
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Function
End Class
