''' <summary>
''' Builds SQL expression text for whichever database is active. The licence and edition test picks
''' SQL Server syntax in the first branch and Access syntax otherwise. Field names are inserted
''' verbatim, so each must already be a valid expression for that database.
''' </summary>
Public Class ClsFieldParser

    ''' <summary>
    ''' Values start at 1, so an uninitialised variable (0) matches no case and the format methods
    ''' return Nothing.
    ''' </summary>
    Public Enum dateformat
        ddMMyyyy = 1
        ddMMyy = 2
        yyyyMMdd = 3
        yyMMdd = 4
        ddMMMyy = 5
        ddMMMyyyy = 6
    End Enum

    Public Enum TimeFormat
        hhmmss = 1
        hhmm = 2
    End Enum

    ''' <summary>
    ''' Only year, month and day have a mapping in ParseDateInterval; datediffformat handles every
    ''' member.
    ''' </summary>
    Public Enum DateInterval
        year = 1
        month = 2
        day = 3
        week = 4
        hour = 5
        minute = 6
        seconds = 7
    End Enum

    Public Enum ComparisionOperator
        Equals = 1
        NotEquals = 2
    End Enum

    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As String) As String
        'Purpose       :Parse field to formato change null to truecond value
        'Parameters    :Fieldname -Name of the field to check if has null values and change to a truecondvalue
        '               Truecond - Actual True Condition Value
        'Returns       :string

        Dim str As String = Nothing

        Try
            ' An empty replacement becomes the literal '' so the snippet reads ISNULL(f,'') rather
            ' than ISNULL(f,), which would not parse.
            If TrueCond = "" Then
                TrueCond = "''"
            End If
            ' Or evaluates all three tests; any one of them selects the SQL Server form.
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then

                str = "ISNULL(" & Fieldname & "," & TrueCond & ")"
            Else
                ' Access has no two-argument ISNULL, so the IIf form returns the field itself when
                ' it is not null.
                str = "IIf(isnull(" & Fieldname & ") = True," & TrueCond & "," & Fieldname & ")"
            End If
            Return str
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Integer) As String
        'Purpose       :Parse field to formato change null to truecond value
        'Parameters    :Fieldname -Name of the field to check if has null values and change to a truecondvalue
        '               Truecond - Actual True Condition Value
        'Returns       :string

        Dim str As String = Nothing
        Try
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then

                str = "ISNULL(" & Fieldname & "," & TrueCond & ")"
            Else
                str = "IIf(isnull(" & Fieldname & ") = True," & TrueCond & "," & Fieldname & ")"
            End If
            Return str
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Boolean) As String
        'Purpose       :Parse field to formato change null to truecond value
        'Parameters    :Fieldname -Name of the field to check if has null values and change to a truecondvalue
        '               Truecond - Actual True Condition Value
        'Returns       :string

        Dim str As String = Nothing
        Try
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then

                ' The Boolean is written as 1 or 0, since SQL Server has no True or False literal.
                If TrueCond = 0 Then
                    TrueCond = False
                Else
                    TrueCond = True
                End If
                str = "ISNULL(" & Fieldname & "," & IIf(TrueCond, "1", "0") & ")"
            Else
                If TrueCond = 0 Then
                    TrueCond = False
                Else
                    TrueCond = True
                End If
                str = "IIf(isnull(" & Fieldname & ") = True," & TrueCond & "," & Fieldname & ")"
            End If
            Return str
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function FormatDateField(ByVal Fieldname As String, _
                                           ByVal dateformat As dateformat, _
                                           ByVal seperator As String) As String
        'Purpose       :Parse field to format field
        'Parameters    :Fieldname -Name of the field to format
        '               dateformat - Dateformat to used
        '               seperator - seperator to used
        'Returns       :string

        Dim str As String = Nothing
        Try
            ' Within each case, Convert yields the date with slashes (spaces for styles 6 and 106)
            ' and Replace swaps them for the separator. For example, style 103 gives dd/mm/yyyy,
            ' and with separator "-" this becomes dd-mm-yyyy.
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then
                Select Case dateformat
                    Case dateformat.ddMMyyyy
                        str = "Replace(Convert(varchar," & Fieldname & ",103)," & "'/'" & ",'" & seperator & "')"
                    Case dateformat.ddMMyy

                        str = "Replace(Convert(varchar," & Fieldname & ",3)," & "'/'" & ",'" & seperator & "')"
                    Case dateformat.yyMMdd
                        str = "Replace(Convert(varchar," & Fieldname & ",11)," & "'/'" & ",'" & seperator & "')"

                    Case dateformat.yyyyMMdd
                        str = "Replace(Convert(varchar," & Fieldname & ",111)," & "'/'" & ",'" & seperator & "')"
                    Case dateformat.ddMMMyy
                        str = "Replace(Convert(varchar," & Fieldname & ",6)," & "' '" & ",'" & seperator & "')"
                    Case dateformat.ddMMMyyyy
                        str = "Replace(Convert(varchar," & Fieldname & ",106)," & "' '" & ",'" & seperator & "')"
                End Select
            Else
                ' Access Format builds the pattern directly, so the separator is placed inside the
                ' quoted format string.
                Select Case dateformat
                    Case dateformat.ddMMyyyy
                        str = "Format(" & Fieldname & ",'dd" & seperator & "MM" & seperator & "yyyy')"
                    Case dateformat.ddMMyy

                        str = "Format(" & Fieldname & ",'dd" & seperator & "MM" & seperator & "yy')"
                    Case dateformat.yyMMdd
                        str = "Format(" & Fieldname & ",'yy" & seperator & "MM" & seperator & "dd')"

                    Case dateformat.yyyyMMdd
                        str = "Format(" & Fieldname & ",'yyyy" & seperator & "MM" & seperator & "dd')"
                    Case dateformat.ddMMMyy
                        str = "Format(" & Fieldname & ",'dd" & seperator & "MMM" & seperator & "yy')"
                    Case dateformat.ddMMMyyyy
                        str = "Format(" & Fieldname & ",'dd" & seperator & "MMM" & seperator & "yyyy')"
                End Select
            End If


            Return str
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function ConvertToString(ByVal Fieldname As String) As String
        'Purpose       :Parse field to format field
        'Parameters    :Fieldname -Name of the field to convert
        'Returns       :string

        Dim str As String = Nothing
        Try
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then

                ' CONVERT to varchar without a length gives at most 30 characters.
                str = "Convert(varchar," & Fieldname & ")"

            Else
                str = "Cstr(" & Fieldname & ")"
            End If

            Return str
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function FormatTimeField(ByVal Fieldname As String, ByVal timeformat As TimeFormat, ByVal seperator As String) As String
        'Purpose       :Parse field to format field
        'Parameters    :Fieldname -Name of the field
        '               timeformat - time format 
        '               seperator - seperator to used
        'Returns       :string

        Dim str As String = Nothing
        Try
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then
                Select Case timeformat
                    Case TimeFormat.hhmm

                        ' Style 108 gives hh:mi:ss; varchar(5) keeps only the first five
                        ' characters, so 14:05:30 becomes 14:05.
                        str = "Replace(Convert(varchar(5)," & Fieldname & ",108)" & ",':'" & ",'" & seperator & "')"

                    Case timeformat.hhmmss
                        str = "Replace(Convert(varchar," & Fieldname & ",108)" & ",':'" & ",'" & seperator & "')"
                End Select
            Else
                Select Case timeformat
                    Case TimeFormat.hhmm
                        str = "Format(" & Fieldname & ",'hh" & seperator & "mm')"
                    Case timeformat.hhmmss
                        str = "Format(" & Fieldname & ",'hh" & seperator & "mm" & seperator & "ss')"
                End Select
            End If

            Return str
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function DbDateAdd(ByVal dateinterval As DateInterval, ByVal number As Double, ByVal value As String) As String
        'Purpose       :Parse field to format field
        'Parameters    :dateinterval -interval to add
        '               number - number value
        '               value - value to dateadd to
        'Returns       :DbDateAdd - string  DateAdd function of different database connection

        Dim strDateAdd As String = ""
        Try
            ' SQL Server takes the interval as a bare keyword, while Access takes it as a quoted
            ' string, hence the extra quotes in the second branch.
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then

                ' Number is turned into text with invariant formatting, and the
                ' database receives it as that text.
                strDateAdd = "DateAdd(" & DateAddInterval(dateinterval, True) & "," & number.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & value & ")"
            Else
                strDateAdd = "DateAdd('" & DateAddInterval(dateinterval, False) & "'," & number.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & value & ")"
            End If


            Return strDateAdd
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Shared Function DateAddInterval(ByVal dateinterval As DateInterval, ByVal sqlServer As Boolean) As String
        Select Case dateinterval
            Case DateInterval.week
                Return IIf(sqlServer, "wk", "ww")
            Case DateInterval.hour
                Return IIf(sqlServer, "hh", "h")
            Case DateInterval.minute
                Return IIf(sqlServer, "mi", "n")
            Case DateInterval.seconds
                Return IIf(sqlServer, "ss", "s")
        End Select
        Return ParseDateInterval(dateinterval)
    End Function

    Public Shared Function DbDatePart(ByVal dateinterval As DateInterval, ByVal value As String) As String
        'Purpose       : parse datepart for different database connection
        'Parameters    :dateinterval - input DateInterval
        '               value - value to datepart
        'Returns       :Datepart

        Dim Datepart As String = ""
        Try
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then

                Datepart = "DatePart(" & ParseDateInterval(dateinterval) & "," & value & ")"
            Else
                Datepart = "DatePart('" & ParseDateInterval(dateinterval) & "'," & value & ")"
            End If


            Return Datepart
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Yyyy, m and d are valid both as SQL Server datepart abbreviations and as Access interval
    ''' strings, so one mapping serves both. Any other interval returns an empty string.
    ''' </summary>
    Public Shared Function ParseDateInterval(ByVal dateinterval As DateInterval) As String
        'Purpose      : Parse dateinterval to app string interval
        'Parameters   : year, month, day
        'Returns      : returns parsed dateinterval
        Dim parsedinterval As String = ""
        Try
            Select Case dateinterval
                Case DateInterval.year
                    parsedinterval = "yyyy"
                Case DateInterval.month
                    parsedinterval = "m"
                Case DateInterval.day
                    parsedinterval = "d"
            End Select
            Return parsedinterval
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function GetMonthname(ByVal Fieldname As String, Optional ByVal Shortname As Boolean = False)
        'Purpose      : Parse monthname for all database
        'Parameters   : Fieldname and Shortname
        'Returns      : Monthname 
        Dim strMonthname As String = Nothing
        Try

            ' DATENAME always returns the full month name; Shortname only affects the Access form.
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then
                strMonthname = "DATENAME(MM," & Fieldname & ")"
            Else
                ' Shortname is concatenated as True or False, which becomes MONTHNAME's abbreviate
                ' argument.
                strMonthname = "MONTHNAME(MONTH(" & Fieldname & ")," & Shortname & ")"
            End If
            Return strMonthname
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function FieldIsBoolean(ByVal Fieldname As String, ByVal Condition As Boolean, ByVal comparisionoperator As ComparisionOperator) As String
        'Purpose       : Parse fieldisboolean filter
        'Parameters    : fieldname - Fieldname
        '                Condition - boolean value
        'Returns       : fieldisboolean

        Dim strFilter As String = Nothing
        Try
            ' In SQL Server the boolean column is compared with 1 or 0.
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then
                ' Any operator other than Equals is treated as NotEquals.
                If comparisionoperator = comparisionoperator.Equals Then
                    If Condition Then
                        strFilter = Fieldname & " = " & 1
                    Else
                        strFilter = Fieldname & " = " & 0
                    End If

                Else
                    If Condition Then
                        strFilter = Fieldname & " <> " & 1
                    Else
                        strFilter = Fieldname & " <> " & 0
                    End If
                End If

            Else
                ' Access accepts True and False as literals, so the Boolean is concatenated as a
                ' word.
                If comparisionoperator = comparisionoperator.Equals Then

                    strFilter = Fieldname & " = " & Condition
                Else
                    strFilter = Fieldname & " <> " & Condition

                End If
            End If

            Return strFilter
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function ConvertToString(ByVal Fieldname As String, ByVal convertsize As Long) As String
        'Purpose       : Parse convert to string with substringing of different database syntax
        'Parameters    : Fieldname - Fieldname
        '                convertsize - substring size
        'Returns       : convert to string with substringing of different database syntax
        Dim convert As String = Nothing
        Try
            ' Varchar(convertsize) cuts the text to convertsize characters; the Access form
            ' ignores the size.
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then
                convert = "Cast(" & Fieldname & " as varchar(" & convertsize & "))"
            Else
                convert = "Cstr(" & Fieldname & ")"
            End If
            Return convert
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function ConvertToInteger(ByVal Fieldname As String) As String
        'Purpose       : Parse convert to integer of all database syntax
        'Parameters    : Fieldname - Fieldname
        'Returns       : convert to integer of different database syntax

        Dim convert As String = Nothing
        Try
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then
                convert = "Cast(" & Fieldname & " as Int)"
            Else
                convert = "CInt(" & Fieldname & ")"
            End If
            Return convert
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function ConvertToNumber(ByVal Fieldname As String, ByVal fldPrecision As Integer, ByVal fldScale As Integer) As String
        'Purpose       : Parse convert to number of all database syntax
        'Parameters    : Fieldname - Fieldname
        '                fldPrecision - numeric precision
        '                fldScale - numeric scale
        'Returns       : convert to number of different database syntax

        Dim convert As String = Nothing
        Try
            ' Precision is the total number of digits and scale the digits after the point. For
            ' example, precision 10 with scale 2 allows 8 digits before the point. The Access form
            ' ignores both values.
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then
                convert = "Cast(" & Fieldname & " as numeric(" & fldPrecision & "," & fldScale & "))"
            Else
                convert = "Cdbl(" & Fieldname & ")"
            End If
            Return convert
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function datediffformat(ByVal interval As DateInterval, ByVal dateField1 As String, ByVal dateField2 As String) As String
        'Purpose       : dateddif with different interval and datafield of different database
        'Parameters    : interval - dateinterval
        '                dateField1 - datafield 1
        '                dateField2 - datafield 2
        'Returns       : dateddif  string

        Dim datediffval As String = Nothing
        Try
            ' Both databases return dateField2 minus dateField1 in the chosen unit, counting
            ' interval boundaries crossed rather than whole elapsed units.
            If lg_LicenseType = eLicenseType.Personal Or lg_Edition = Edition.Express Or lg_Edition = Edition.Standard_Edition Then
                Select Case interval
                    Case DateInterval.year
                        datediffval = "DateDiff(yyyy," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.month
                        datediffval = "DateDiff(mm," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.week
                        datediffval = "DateDiff(wk," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.day
                        datediffval = "DateDiff(dd," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.hour
                        datediffval = "DateDiff(hh," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.minute
                        datediffval = "DateDiff(mi," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.seconds
                        datediffval = "DateDiff(ss," & dateField1 & "," & dateField2 & ")"
                End Select
            Else
                ' Access uses its own interval letters. 'n' means minutes because 'm' means month,
                ' and 'ww' means calendar weeks.
                Select Case interval
                    Case DateInterval.year
                        datediffval = "DateDiff('yyyy'," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.month
                        datediffval = "DateDiff('m'," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.week
                        datediffval = "DateDiff('ww'," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.day
                        datediffval = "DateDiff('d'," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.hour
                        datediffval = "DateDiff('h'," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.minute
                        datediffval = "DateDiff('n'," & dateField1 & "," & dateField2 & ")"
                    Case DateInterval.seconds
                        datediffval = "DateDiff('s'," & dateField1 & "," & dateField2 & ")"
                End Select
            End If

            Return datediffval
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
