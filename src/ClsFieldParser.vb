''' <summary>
''' Builds database expression text for fields in the dialect picked by the shared lg_Edition value;
''' nothing is run against a database here. Each public method checks lg_Edition twice: an outer
''' range check, then an inner choice of dialect. Editions 1, 2, 4, 6 and 8 get IIf, Format, Cstr
''' and quoted interval style. Editions 3 and 7 get T-SQL style ISNULL, Convert, Cast and bare
''' datepart keywords. Field names and values are inserted verbatim, so callers must pass valid
''' expressions with any quoting already in place. ParseDateInterval is the shared helper through
''' which DbDateAdd and DbDatePart turn an interval into text.
''' </summary>
Public Class ClsFieldParser
#Region "Enums"
    ''' <summary>
    ''' Values start at 1, and FormatDateField has a branch only for the six day-month-year members.
    ''' </summary>
    Public Enum dateformat
        ddMMyyyy = 1
        ddMMyy
        yyyyMMdd
        yyMMdd
        ddMMMyy
        ddMMMyyyy
        ' Passed on to FormatDateTime, so it keeps the value of Microsoft.VisualBasic.DateFormat.ShortTime.
        ShortTime = Microsoft.VisualBasic.DateFormat.ShortTime
    End Enum

    ''' <summary>
    ''' Values start at 1; FormatTimeField handles both members and returns Nothing for any other
    ''' value.
    ''' </summary>
    Public Enum TimeFormat
        hhmmss = 1
        hhmm
    End Enum

    ''' <summary>
    ''' ParseDateInterval maps only year, month and day, while datediffformat maps all seven
    ''' members.
    ''' </summary>
    Public Enum DateInterval
        year = 1
        month
        day
        week
        hour
        minute
        seconds
    End Enum

    ''' <summary>
    ''' FieldIsBoolean tests only for Equals, so any other value, including an undefined one,
    ''' produces a not-equal comparison.
    ''' </summary>
    Public Enum ComparisionOperator
        Equals = 1
        NotEquals
    End Enum
#End Region

#Region "Boolean Ops"
    ''' <summary>
    ''' TrueCond is inserted as raw expression text, so a string fallback must arrive already
    ''' quoted, for example "'n/a'".
    ''' </summary>
    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As String) As String
        Dim strFunctionCall As String = Nothing

        Try
            ' An empty fallback would leave an empty argument, as in IIf(isnull(x) = True,,x), so
            ' it becomes an empty string literal instead.
            If TrueCond = "" Then TrueCond = "''"
            ' Editions outside 1 to 8 skip the inner Select and return Nothing; edition 5 passes
            ' the outer check but matches no inner case, so it also returns Nothing.
            Select Case lg_Edition
                Case 1 To 8
                    Select Case lg_Edition
                        Case 1, 2, 4, 6, 8
                            strFunctionCall = "IIf(isnull(" & Fieldname & ") = True," & TrueCond & "," & Fieldname & ")"
                        Case 3, 7
                            strFunctionCall = "ISNULL(" & Fieldname & "," & TrueCond & ")"
                    End Select
            End Select

            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The integer is written as decimal text, so FieldIsNull("Qty", 0) gives "ISNULL(Qty,0)" for
    ''' edition 3 and "IIf(isnull(Qty) = True,0,Qty)" for edition 1.
    ''' </summary>
    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Integer) As String
        Dim strFunctionCall As String = Nothing

        Try
            ' Edition 5 has no branch in this overload, so it returns Nothing.
            Select Case lg_Edition
                Case 1 To 8
                    Select Case lg_Edition
                        Case 1, 2, 4, 6, 8
                            strFunctionCall = "IIf(isnull(" & Fieldname & ") = True," & TrueCond & "," & Fieldname & ")"
                        Case 3, 7
                            strFunctionCall = "ISNULL(" & Fieldname & "," & TrueCond & ")"
                    End Select
            End Select
            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Unlike the other overloads, this one has no edition 5 branch, so edition 5 returns Nothing
    ''' here as well.
    ''' </summary>
    Public Shared Function FieldIsNull(ByVal Fieldname As String, ByVal TrueCond As Boolean) As String
        Dim strFunctionCall As String = Nothing

        Try
            Select Case lg_Edition
                Case 1 To 8
                    Select Case lg_Edition
                        Case 1, 2, 4, 6, 8
                            If TrueCond = 0 Then TrueCond = False Else TrueCond = True
                            ' Joining a Boolean to a string writes True or False, so
                            ' FieldIsNull("Active", True) gives "IIf(isnull(Active) =
                            ' True,True,Active)".
                            strFunctionCall = "IIf(isnull(" & Fieldname & ") = True," & TrueCond & "," & Fieldname & ")"
                        Case 3, 7
                            If Not TrueCond Then TrueCond = False Else TrueCond = True
                            ' SQL Server has no boolean literal, so the bit value 1 or 0 is given.
                            strFunctionCall = "ISNULL(" & Fieldname & "," & IIf(TrueCond, 1, 0) & ")"
                    End Select
            End Select

            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "DateTime"

    ''' <summary>
    ''' Only editions 1 to 7 are handled, so edition 8 returns Nothing, as does any dateformat value
    ''' without a branch, such as ShortTime.
    ''' </summary>
    Public Shared Function FormatDateField(ByVal Fieldname As String, ByVal dateformat As dateformat, ByVal seperator As String) As String
        Dim strFunctionCall As String = Nothing

        Try
            Select Case lg_Edition
                Case 1 To 7
                    Select Case lg_Edition
                        Case 1, 2, 4, 6
                            Select Case dateformat
                                ' The Format branch puts the separator between the pattern parts,
                                ' so ("d", ddMMyyyy, "-") gives "Format(d,'dd-MM-yyyy')".
                                Case dateformat.ddMMyy : strFunctionCall = "Format(" & Fieldname & ",'dd" & seperator & "MM" & seperator & "yy')"
                                Case dateformat.ddMMyyyy : strFunctionCall = "Format(" & Fieldname & ",'dd" & seperator & "MM" & seperator & "yyyy')"
                                Case dateformat.yyMMdd : strFunctionCall = "Format(" & Fieldname & ",'yy" & seperator & "MM" & seperator & "dd')"
                                Case dateformat.yyyyMMdd : strFunctionCall = "Format(" & Fieldname & ",'yyyy" & seperator & "MM" & seperator & "dd')"
                                Case dateformat.ddMMMyy : strFunctionCall = "Format(" & Fieldname & ",'dd" & seperator & "MMM" & seperator & "yy')"
                                Case dateformat.ddMMMyyyy : strFunctionCall = "Format(" & Fieldname & ",'dd" & seperator & "MMM" & seperator & "yyyy')"
                            End Select
                        Case 3, 7
                            Select Case dateformat
                                ' The T-SQL branch turns the date into text with a Convert style
                                ' code that matches the chosen order, then replaces the slashes
                                ' with the separator; ddMMyyyy uses style 103, giving
                                ' "Replace(Convert(varchar,d,103),'/','-')".
                                Case dateformat.ddMMyy : strFunctionCall = "Replace(Convert(varchar," & Fieldname & ",3),'/','" & seperator & "')"
                                Case dateformat.ddMMyyyy : strFunctionCall = "Replace(Convert(varchar," & Fieldname & ",103),'/','" & seperator & "')"
                                Case dateformat.yyMMdd : strFunctionCall = "Replace(Convert(varchar," & Fieldname & ",11),'/','" & seperator & "')"
                                Case dateformat.yyyyMMdd : strFunctionCall = "Replace(Convert(varchar," & Fieldname & ",111),'/','" & seperator & "')"
                                Case dateformat.ddMMMyy : strFunctionCall = "Replace(Convert(varchar," & Fieldname & ",6),'/','" & seperator & "')"
                                Case dateformat.ddMMMyyyy : strFunctionCall = "Replace(Convert(varchar," & Fieldname & ",106),'/','" & seperator & "')"
                            End Select
                    End Select
            End Select
            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' The separator defaults to a colon, which is both the Format separator and the character the
    ''' T-SQL branch replaces.
    ''' </summary>
    Public Shared Function FormatTimeField(ByVal Fieldname As String, ByVal timeformat As TimeFormat, Optional ByVal seperator As String = ":") As String
        Dim strFunctionCall As String = Nothing

        Try
            Select Case lg_Edition
                Case 1 To 8
                    Select Case lg_Edition
                        Case 1, 2, 4, 6, 8
                            Select Case timeformat
                                Case TimeFormat.hhmm : strFunctionCall = "Format(" & Fieldname & ",'hh" & seperator & "mm')"
                                Case TimeFormat.hhmmss : strFunctionCall = "Format(" & Fieldname & ",'hh" & seperator & "mm" & seperator & "ss')"
                            End Select
                        Case 3, 7
                            Select Case timeformat
                                ' Style 108 writes hh:mi:ss, and varchar(5) keeps only the first
                                ' five characters, so 14:05:30 becomes 14:05, then 14.05 when the
                                ' separator is ".".
                                Case TimeFormat.hhmm : strFunctionCall = "Replace(Convert(varchar(5)," & Fieldname & ",108),':','" & seperator & "')"
                                Case TimeFormat.hhmmss : strFunctionCall = "Replace(Convert(varchar," & Fieldname & ",108),':','" & seperator & "')"
                            End Select
                    End Select
            End Select
            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Any interval that ParseDateInterval does not map becomes an empty interval argument, and
    ''' editions outside the inner cases return an empty string, not Nothing.
    ''' </summary>
    Public Shared Function DbDateAdd(ByVal dateinterval As DateInterval, ByVal number As Double, ByVal value As String) As String
        Dim strFunctionCall As String = ""

        Try
            Select Case lg_Edition
                Case 1 To 8
                    Select Case lg_Edition
                        Case 1, 2, 4, 6, 8
                            ' The interval is quoted for this dialect; DbDateAdd(day, 7,
                            ' "OrderDate") gives "DateAdd('d',7,OrderDate)".
                            strFunctionCall = "DateAdd('" & ParseDateInterval(dateinterval) & "'," & number & "," & value & ")"
                        Case 3, 7
                            ' T-SQL takes the datepart as a bare keyword, so the same call gives
                            ' "DateAdd(d,7,OrderDate)".
                            strFunctionCall = "DateAdd(" & ParseDateInterval(dateinterval) & "," & number & "," & value & ")"
                    End Select
            End Select
            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The same quoted and unquoted split as DbDateAdd applies; DbDatePart(year, "dt") gives
    ''' "DatePart('yyyy',dt)" or "DatePart(yyyy,dt)".
    ''' </summary>
    Public Shared Function DbDatePart(ByVal dateinterval As DateInterval, ByVal value As String) As String
        Dim strFunctionCall As String = ""

        Try
            Select Case lg_Edition
                Case 1 To 8
                    Select Case lg_Edition
                        Case 1, 2, 4, 6, 8
                            strFunctionCall = "DatePart('" & ParseDateInterval(dateinterval) & "'," & value & ")"
                        Case 3, 7
                            strFunctionCall = "DatePart(" & ParseDateInterval(dateinterval) & "," & value & ")"
                    End Select
            End Select
            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Only day, month and year are mapped; every other interval returns an empty string, and the
    ''' caller decides whether to add quotes.
    ''' </summary>
    Public Shared Function ParseDateInterval(ByVal dateinterval As DateInterval) As String
        Dim strDateInterval As String = ""
        Try
            Select Case dateinterval
                Case DateInterval.day : strDateInterval = "d"
                Case DateInterval.month : strDateInterval = "m"
                Case DateInterval.year : strDateInterval = "yyyy"
            End Select

            Return strDateInterval
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' This method keeps its own code table rather than calling ParseDateInterval, so week, hour,
    ''' minute and seconds also work here; the two fields are inserted in the order given.
    ''' </summary>
    Public Shared Function datediffformat(ByVal interval As DateInterval, ByVal dateField1 As String, ByVal dateField2 As String) As String
        Dim strFunctionCall As String = Nothing

        Try
            Select Case lg_Edition
                Case 1 To 8
                    Select Case lg_Edition
                        Case 1, 2, 4, 6, 8
                            ' The quoted codes follow the DateDiff interval letters, where minute
                            ' is 'n' so that it differs from month 'm'.
                            Select Case interval
                                Case DateInterval.year : strFunctionCall = "DateDiff('yyyy'," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.month : strFunctionCall = "DateDiff('m'," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.week : strFunctionCall = "DateDiff('ww'," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.day : strFunctionCall = "DateDiff('d'," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.hour : strFunctionCall = "DateDiff('h'," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.minute : strFunctionCall = "DateDiff('n'," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.seconds : strFunctionCall = "DateDiff('s'," & dateField1 & "," & dateField2 & ")"
                            End Select
                        Case 3, 7
                            ' The bare T-SQL datepart abbreviations are used here, so hour in
                            ' edition 7 gives "DateDiff(hh,a,b)".
                            Select Case interval
                                Case DateInterval.year : strFunctionCall = "DateDiff(yyyy," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.month : strFunctionCall = "DateDiff(mm," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.week : strFunctionCall = "DateDiff(wk," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.day : strFunctionCall = "DateDiff(dd," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.hour : strFunctionCall = "DateDiff(hh," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.minute : strFunctionCall = "DateDiff(mi," & dateField1 & "," & dateField2 & ")"
                                Case DateInterval.seconds : strFunctionCall = "DateDiff(ss," & dateField1 & "," & dateField2 & ")"
                            End Select
                    End Select
            End Select
            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "Boolean"
    ''' <summary>
    ''' Only editions 1 to 7 are handled, so edition 8 returns Nothing.
    ''' </summary>
    Public Shared Function FieldIsBoolean(ByVal Fieldname As String, ByVal Condition As Boolean, ByVal comparisionoperator As ComparisionOperator) As String
        Dim strFunctionCall As String = Nothing

        Try
            Select Case lg_Edition
                Case 1 To 7
                    Select Case lg_Edition
                        Case 1, 2, 4, 6
                            If comparisionoperator = ComparisionOperator.Equals Then
                                ' The Boolean is written as True or False, so ("Paid", False,
                                ' NotEquals) in edition 2 gives "Paid <> False".
                                strFunctionCall = Fieldname & " = " & Condition
                            Else
                                strFunctionCall = Fieldname & " <> " & Condition
                            End If
                        Case 3, 7
                            ' The T-SQL branch compares with the bit value instead, so the same
                            ' call in edition 3 gives "Paid <> 0".
                            If comparisionoperator = ComparisionOperator.Equals Then
                                If Condition Then
                                    strFunctionCall = Fieldname & " = " & 1
                                Else
                                    strFunctionCall = Fieldname & " = " & 0
                                End If
                            Else
                                If Condition Then
                                    strFunctionCall = Fieldname & " <> " & 1
                                Else
                                    strFunctionCall = Fieldname & " <> " & 0
                                End If
                            End If
                    End Select
            End Select

            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Convert"
    ''' <summary>
    ''' convertsize is used only for editions 3 and 7; the Cstr branch ignores it, and edition 8
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function ConvertToString(ByVal Fieldname As String, ByVal convertsize As Long) As String
        Dim strFunctionCall As String = Nothing

        Try
            Select Case lg_Edition
                Case 1 To 7
                    Select Case lg_Edition
                        Case 1, 2, 4, 6
                            strFunctionCall = "Cstr(" & Fieldname & ")"
                        Case 3, 7
                            ' ("Code", 20) gives "Cast(Code as varchar(20))", so values longer
                            ' than the size are cut by the database.
                            strFunctionCall = "Cast(" & Fieldname & " as varchar(" & convertsize & "))"
                    End Select
            End Select

            Return strFunctionCall

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Only editions 1 to 7 are handled; edition 8 returns Nothing.
    ''' </summary>
    Public Shared Function ConvertToInteger(ByVal Fieldname As String) As String
        Dim strFunctionCall As String = Nothing

        Try
            Select Case lg_Edition
                Case 1 To 7
                    Select Case lg_Edition
                        Case 1, 2, 4, 6
                            strFunctionCall = "CInt(" & Fieldname & ")"
                        Case 3, 7
                            strFunctionCall = "Cast(" & Fieldname & " as Int)"
                    End Select
            End Select
            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Precision and scale take effect only for editions 3 and 7; ("Amt", 18, 2) gives "Cast(Amt as
    ''' numeric(18,2))" there and "Cdbl(Amt)" for the other editions.
    ''' </summary>
    Public Shared Function ConvertToNumber(ByVal Fieldname As String, ByVal fldPrecision As Integer, ByVal fldScale As Integer) As String
        Dim strFunctionCall As String = Nothing

        Try
            Select Case lg_Edition
                Case 1 To 8
                    Select Case lg_Edition
                        Case 1, 2, 4, 6, 8
                            strFunctionCall = "Cdbl(" & Fieldname & ")"
                        Case 3, 7
                            strFunctionCall = "Cast(" & Fieldname & " as numeric(" & fldPrecision & "," & fldScale & "))"
                    End Select
            End Select
            Return strFunctionCall
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
