''' <summary>
''' Converts a drive string to a 39-character key and back. getPKey writes each character as a
''' three-digit code and shuffles the first 33 digits into seven dash-separated groups. GetHDDNo
''' undoes the shuffle and turns each three digits back into a character. Only the first eleven
''' characters survive, and getPKey needs at least eleven.
''' </summary>
Public Class clsPKey
    Public Function getPKey(ByVal hddNo As String)
        Dim ASC1 As Long
        Dim SubKey As String = ""
        Dim Pkey As String = ""
        Dim sp As String = ""

        ASC1 = 0
        For ASC1 = 0 To hddNo.Length - 1
            sp = ""
            sp = Asc(hddNo.Substring(ASC1, 1))
            Select Case sp.Length
                ' A code of 65 becomes "065", so every character takes exactly three digits.
                Case 1 : sp = "00" & sp
                Case 2 : sp = "0" & sp
            End Select
            SubKey = SubKey + sp
        Next ASC1
        Pkey = SubKey.Substring(8, 5) + "-" + SubKey.Substring(28, 5) + "-" _
            + SubKey.Substring(18, 5) + "-" + SubKey.Substring(0, 3) + "-" _
            + SubKey.Substring(23, 5) + "-" + SubKey.Substring(13, 5) + "-" _
            + SubKey.Substring(3, 5)
        Return Pkey
    End Function

    Public Function GetHDDNo(ByVal PKey As String)
        Dim ASC1 As Long
        Dim SubKey As String
        Dim strHDD As Object

        SubKey = PKey.Substring(18, 3) & PKey.Substring(34, 5) & PKey.Substring(0, 5) & PKey.Substring(28, 5) & PKey.Substring(12, 5) & PKey.Substring(22, 5) & PKey.Substring(6, 5)
        strHDD = ""
        For ASC1 = 0 To SubKey.Length - 1 Step 3
            strHDD = strHDD & Chr(SubKey.Substring(ASC1, 3))
        Next ASC1
        Return strHDD
    End Function
End Class
