Imports System.Management
''' <summary>
''' Builds licence keys from the C: volume serial number, and builds and checks AMC keys that embed
''' an expiry date, a support type and checksums.
''' </summary>
Public Class clsLkey
    Enum eClientType
        None = 1
        Client = 2
        Server = 3
    End Enum

    Enum eEdition
        Basic = 1
        Standard = 2
        Professional = 3
        Enterprise = 4
        MyEdition = 6
        Premium = 7
        Online_Standard = 10
        Online_Professional = 11
    End Enum

    Enum eAMCType
        Basic = 1
        Standard = 2
        Premium = 3
    End Enum

    ' frmLicence names the support types eSupportType; the values are those of eAMCType.
    Enum eSupportType
        Basic = eAMCType.Basic
        Standard = eAMCType.Standard
        Premium = eAMCType.Premium
    End Enum

    ''' <summary>
    ''' The result is "E", then an edition letter, then a client letter, then the WMI
    ''' VolumeSerialNumber of C:. Standard with Client gives "ESC" followed by the serial. Premium
    ''' has no case, so it adds no letter.
    ''' </summary>
    Public Function GetDriveSerialNumber(ByVal EditionType As eEdition, ByVal ClientType As eClientType) As String
        Dim ReturnString As String = "E"

        'Append Edition
        Select Case EditionType
            Case eEdition.Basic : ReturnString += "B"
            Case eEdition.Standard : ReturnString += "S"
            Case eEdition.MyEdition : ReturnString += "M"
            Case eEdition.Enterprise : ReturnString += "E"
            Case eEdition.Online_Standard : ReturnString += "O"
            Case eEdition.Professional : ReturnString += "P"
            Case eEdition.Online_Professional : ReturnString += "N"
        End Select

        'Append Client_Type
        Select Case ClientType
            Case eClientType.None : ReturnString += "x"
            Case eClientType.Server : ReturnString += "S"
            Case eClientType.Client : ReturnString += "C"
        End Select


        Dim strCPUcmd As String
        Dim ddrive As ManagementObject
        strCPUcmd = "Win32_LogicalDisk=" & Chr(34) & "C:" & Chr(34)

        ddrive = New ManagementObject(strCPUcmd)
        Return ReturnString & ddrive("VolumeSerialNumber")
    End Function

    ''' <summary>
    ''' Builds the same prefix as GetDriveSerialNumber without reading the drive, so both methods
    ''' must keep the same letter table.
    ''' </summary>
    Public Function GetPrifix(ByVal EditionType As eEdition, ByVal ClientType As eClientType) As String
        Dim ReturnString As String = "E"

        'Append Edition
        Select Case EditionType
            Case eEdition.Basic : ReturnString += "B"
            Case eEdition.Standard : ReturnString += "S"
            Case eEdition.MyEdition : ReturnString += "M"
            Case eEdition.Enterprise : ReturnString += "E"
            Case eEdition.Professional : ReturnString += "P"
            Case eEdition.Online_Standard : ReturnString += "O"
            Case eEdition.Online_Professional : ReturnString += "N"
        End Select

        'Append Client_Type
        Select Case ClientType
            Case eClientType.None : ReturnString += "x"
            Case eClientType.Server : ReturnString += "S"
            Case eClientType.Client : ReturnString += "C"
        End Select
        Return ReturnString
    End Function

    ''' <summary>
    ''' Builds five dash-joined numeric groups from sums of character codes. HDDNo needs at least
    ''' eleven characters, or Substring throws; a GetDriveSerialNumber result fills the first three
    ''' positions with its prefix.
    ''' </summary>
    Public Function GetLicenceKey(ByVal HDDNo As String)
        Dim lng As Long
        Dim Licence As Long = 0
        Dim indx As Long = 0
        Dim lnum As String = ""
        Dim ll As Integer

        Licence = 0
        For lng = 0 To HDDNo.Length - 1
            Licence = Licence + Asc(HDDNo.Substring(lng, 1))
        Next
        ' The first group is the sum of all character codes plus 2. Only a three-digit result gets
        ' a leading zero, so 997 becomes "0999".
        Licence = Licence + 2
        lnum = Licence.ToString
        ll = lnum.Length
        If ll = 3 Then
            lnum = "0" & lnum
        End If
        GetLicenceKey = lnum

        ' The later groups add fixed offsets to sums of chosen 0-based positions and are not
        ' padded.
        indx = Asc(HDDNo.Substring(0, 1)) + Asc(HDDNo.Substring(1, 1)) + Asc(HDDNo.Substring(2, 1)) + 100
        GetLicenceKey = GetLicenceKey & "-" & indx.ToString

        indx = Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(4, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(8, 1)) + Asc(HDDNo.Substring(9, 1)) + Asc(HDDNo.Substring(10, 1)) + 33
        GetLicenceKey = GetLicenceKey & "-" & indx.ToString


        indx = Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(4, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(6, 1)) + Asc(HDDNo.Substring(7, 1)) + Asc(HDDNo.Substring(8, 1)) + Asc(HDDNo.Substring(9, 1)) + Asc(HDDNo.Substring(10, 1)) + 140
        GetLicenceKey = GetLicenceKey & "-" & indx.ToString

        indx = Asc(HDDNo.Substring(1, 1)) + Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(7, 1)) + Asc(HDDNo.Substring(9, 1)) + 1234
        GetLicenceKey = GetLicenceKey & "-" & indx.ToString
    End Function

    ''' <summary>
    ''' Writes the key under the "LKey" entry. A failure is shown in a message box and is not passed
    ''' on to the caller.
    ''' </summary>
    Public Sub RegisterLicenseKey(ByVal LicenseKey As String)
        Try
            wf_WriteINI_LicenseKey("LKey", LicenseKey)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub RegisterAMCKey(ByVal AMCKey As String)
        Try
            wf_WriteINI_LicenseKey("AMCKey", AMCKey)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the date encoding of GetAMCKey, using 1-based positions. Positions 15 and 17 hold
    ''' the day plus 19, positions 7 and 10 the month plus 32, and positions 2 and 4 the two-digit
    ''' year plus 54; "2" and "6" give day 7. A key with another layout makes CDbl or CDate throw.
    ''' </summary>
    Public Function getAmcDate(ByVal AMCKey As String) As Date
        Dim Day As Long, month As Long, Year As Long
        Dim StrDay As String, Strmonth As String, StrYear As String
        StrDay = ""
        Strmonth = ""
        StrYear = ""
        Day = 0
        month = 0
        Year = 0

        StrDay = Mid(AMCKey, 15, 1) + Mid(AMCKey, 17, 1)
        Strmonth = Mid(AMCKey, 7, 1) + Mid(AMCKey, 10, 1)
        StrYear = Mid(AMCKey, 2, 1) + Mid(AMCKey, 4, 1)

        Day = CDbl(StrDay) - 19
        month = CDbl(Strmonth) - 32
        Year = CDbl(StrYear) - 54 + 2000
        getAmcDate = CDate(Year.ToString & "-" & month.ToString & "-" & Day.ToString)
    End Function

    ''' <summary>
    ''' Position 20 holds the support-type digit that GetAMCKey writes.
    ''' </summary>
    Public Function getSupportType(ByVal AMCKey As String) As eAMCType
        Dim AMCType As Long
        AMCType = CLng(Mid(AMCKey, 20, 1))
        getSupportType = CType(AMCType, eAMCType)
    End Function


    ''' <summary>
    ''' Builds a key of four five-character groups that interleave the encoded expiry date, a
    ''' licence-key checksum, five characters from the old AMC key, the support type and a final
    ''' checksum.
    ''' </summary>
    Public Function GetAMCKey(ByVal ExpiryDate As Date, ByVal SupportType As eAMCType, Optional ByVal Lkey As String = "", Optional ByVal OldAMCKey As String = "")
        Dim Runlen As Short
        Dim ASC1 As Long, ASC2 As Long
        Dim Edition As Long, Client As Long
        Dim Amcstr1 As String, Amcstr2 As String, Amcstr3 As String, Amcstr4 As String
        Dim lng As Long = 0
        Dim strSno As String
        Dim strday As String = "", strMonth As String = "", stryear As String = ""
        Dim tc As String, strAMCKey As String
        Dim key2 As String = ""
        Dim strLkey As String = ""
        Dim AMCKEy As String = OldAMCKey

        lng = 0
        strday = ""
        strMonth = ""
        stryear = ""
        ASC2 = 0

        ' Day 7 becomes "26" and month 3 becomes "35"; both always have two digits. The year
        ' becomes its last two digits plus 54.
        strday = (ExpiryDate.Day + 19).ToString
        strMonth = (ExpiryDate.Month + 32).ToString
        stryear = Mid(ExpiryDate.Year.ToString, 3, 2)
        stryear = CInt(stryear) + 54


        key2 = ""
        ASC1 = 0
        Runlen = 0
        ' Editions other than 1 to 3 leave Edition and Client at 0, which match no prefix case. A
        ' drive-derived key then starts with only "E" before the serial.
        Select Case lg_Edition
            Case 1 : Edition = 1 : Client = 1
            Case 2 : Edition = 2 : Client = 2
            Case 3 : Edition = 3 : Client = 2
        End Select
        If Lkey = "" Then
            strSno = GetDriveSerialNumber(Edition, Client)
            strLkey = GetLicenceKey(strSno)
        Else
            strLkey = Lkey
        End If

        For Runlen = 1 To strLkey.Length
            ASC1 = ASC1 + Asc(Mid(strLkey.ToString, Runlen, 1))
        Next Runlen

        ' key2 is the sum of the licence key's character codes, padded to four digits. Only its
        ' first four characters go into the key.
        key2 = ASC1.ToString
        key2 = Pad0(key2, 4)

        tc = GetLicenceKey(strLkey)


        ' Writes the incoming old AMC key to the "AMCKey" entry. The new key built here is only
        ' returned, not stored.
        wf_WriteINI_LicenseKey("AMCKey", AMCKey)

        ' With no old key, the five slots take "12345". Otherwise they take the sum of its
        ' character codes, padded to five digits.
        If AMCKey = "" Then
            AMCKey = "12345"
        Else
            For Runlen = 1 To AMCKey.Length
                lng = lng + Asc(Mid(AMCKey, Runlen, 1))
            Next

            AMCKey = Pad0(lng.ToString, 5)

        End If
        For Runlen = 1 To strLkey.Length
            ASC2 = ASC2 + Asc(Mid(strLkey.ToString, Runlen, 1))
        Next Runlen
        ' Asc on a number uses the code of its first digit, so day 26 adds the code of "2".
        ASC2 = ASC2 + Asc(ExpiryDate.Day) + Asc(ExpiryDate.Month) + Asc(ExpiryDate.Year)
        For Runlen = 1 To AMCKey.Length
            ASC2 = ASC2 + Asc(Mid(AMCKey.ToString, Runlen, 1))

        Next Runlen

        ' The layout uses 1-based positions. AMC slots are at 1, 5, 11, 13 and 14, the year at 2
        ' and 4, the month at 7 and 10, and the day at 15 and 17. key2 is at 3, 8, 9 and 16, the
        ' support type at 20, and ASC2 digits at 19, 21, 22 and 23.
        Amcstr1 = Mid(AMCKey, 1, 1) & Mid(stryear, 1, 1) & Mid(key2, 1, 1) & Mid(stryear, 2, 1) & Mid(AMCKey, 2, 1)
        Amcstr2 = Mid(strMonth, 1, 1) & Mid(key2, 2, 1) & Mid(key2, 3, 1) & Mid(strMonth, 2, 1) & Mid(AMCKey, 3, 1)
        Amcstr3 = Mid(AMCKey, 4, 1) & Mid(AMCKey, 5, 1) & Mid(strday, 1, 1) & Mid(key2, 4, 1) & Mid(strday, 2, 1)
        Amcstr4 = Mid(ASC2.ToString, 1, 1) & SupportType & Mid(ASC2.ToString, 2, 1) & Mid(ASC2.ToString, 3, 1) & Mid(ASC2.ToString, 4, 1)

        strAMCKey = Amcstr1 & "-" & Amcstr2 & "-" & Amcstr3 & "-" & Amcstr4

        GetAMCKey = strAMCKey
        Exit Function
    End Function

    ''' <summary>
    ''' Returns True only when the key2 digits at positions 3, 8, 9 and 16 equal the padded
    ''' character-code sum of Lkey. An empty Lkey gives "0000".
    ''' </summary>
    Public Function IsvalidAMCKey(ByVal AMCKey As String, Optional ByVal Lkey As String = "") As Boolean
        Dim strday As String, strmonth As String, stryear As String
        Dim Edition As Long, Client As Long, Apart1 As String, apart2 As String, apart3 As String
        Dim strkey1 As String
        Dim Runlen As Short
        Dim ASC1 As Long
        Dim lng As Long = 0

        lng = 0

        Apart1 = Mid(AMCKey, 1, 5)
        apart2 = Mid(AMCKey, 7, 5)
        apart3 = Mid(AMCKey, 13, 5)

        ' Despite its name, stryear collects the four key2 digits.
        stryear = Mid(Apart1, 3, 1) + Mid(apart2, 2, 2) + Mid(apart3, 4, 1)
        strmonth = Mid(Apart1, 1, 1) + Mid(Apart1, 5, 1) + Mid(apart2, 5, 1) + Mid(apart3, 1, 2)
        strday = ""

        ASC1 = 0
        strkey1 = ""
        Runlen = 0
        Dim m_Lkey As String = Lkey
        Select Case lg_Edition
            Case 1 : Edition = 1 : Client = 1
            Case 2 : Edition = 2 : Client = 2
            Case 3 : Edition = 3 : Client = 2
        End Select
        For Runlen = 1 To m_Lkey.Length
            ASC1 = ASC1 + Asc(Mid(m_Lkey.ToString, Runlen, 1))
        Next Runlen

        strkey1 = ASC1.ToString
        strkey1 = Pad0(strkey1, 4)

        If stryear <> strkey1 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Prepends zeros until the string is place characters long, so "999" with 4 gives "0999".
    ''' Strings of that length or longer come back unchanged.
    ''' </summary>
    Private Function Pad0(ByVal str1 As String, ByVal place As Long) As Object
        Dim kk As Short
        Dim finalstr As String = str1

        For kk = str1.Length To place - 1
            finalstr = "0" & finalstr
        Next kk
        Return finalstr
    End Function
End Class
