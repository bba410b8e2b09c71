Imports System.IO

''' <summary>The data layer every screen reads and writes through, on a fresh copy of the database.</summary>
Public Class DataLayerTests
    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this runs before every test and each one
    ''' starts from whatever NewDatabase sets up; lg_Edition is assigned before that call, so
    ''' NewDatabase already sees the value.
    ''' </summary>
    Public Sub New()
        lg_Edition = 8
        NewDatabase()
    End Sub

    <Fact>
    Public Sub FillAndSingleValueReadTheSeedRows()
        Dim lo_Table As New DataTable
        ' The literal filter uses the lower-case login, while the parameterised lookup two lines
        ' down passes it in upper case and must still find the same empID, so the `?` lookup
        ' matches the login regardless of case.
        clsDataStore.Access.FillStatement("SELECT empID, empName FROM Employee WHERE empLoginID = 'galbetia'", lo_Table)
        Assert.Equal(1, lo_Table.Rows.Count)
        Assert.Equal(CLng(lo_Table.Rows(0)("empID")), CLng(clsDataStore.Access.GetSingleValue("SELECT empID FROM Employee WHERE empLoginID = ?", New Object() {"GALBETIA"})))
        ' MAX over a table with no rows comes back as DBNull, not Nothing, so callers must test
        ' IsDBNull; this also pins the seed to having no Timesheet rows.
        Assert.True(IsDBNull(clsDataStore.Access.GetSingleValue("SELECT MAX(tmID) FROM Timesheet")))
        ' The seed's highest DataVersion id is pinned here, so any change to the seed rows has to
        ' change this number with it.
        Assert.Equal(102L, CLng(clsDataStore.Access.GetSingleValue("SELECT MAX(davID) FROM DataVersion")))
    End Sub

    <Fact>
    Public Sub TransactionCommitsWithTheNewIdAndRollsBack()
        ' One Transaction object serves two cycles, a commit then a rollback, so BeginTransaction
        ' has to work again after CommitTransaction.
        Dim lo_Trx As New clsDataStore.Access.Transaction()
        lo_Trx.BeginTransaction()
        ' InsertStatement returns the new row's key as a Long; the read-back through the shared
        ' Access path proves the commit reached the database.
        Dim ll_ID As Long = lo_Trx.InsertStatement("INSERT INTO Task (tsName, tsISActive) VALUES ('Design', True)")
        lo_Trx.CommitTransaction()
        Assert.Equal("Design", clsDataStore.Access.GetSingleValue("SELECT tsName FROM Task WHERE tsID = " & ll_ID))

        lo_Trx.BeginTransaction()
        ll_ID = lo_Trx.InsertStatement("INSERT INTO Task (tsName, tsISActive) VALUES ('Build', True)")
        ' Inside the open transaction, lo_Trx.GetSingleValue sees the uncommitted row; after
        ' RollbackTransaction the same id counts 0 from outside.
        Assert.Equal("Build", lo_Trx.GetSingleValue("SELECT tsName FROM Task WHERE tsID = " & ll_ID))
        lo_Trx.RollbackTransaction()
        Assert.Equal(0L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Task WHERE tsID = " & ll_ID)))
    End Sub

    <Fact>
    Public Sub CanDeleteOnlyWhenEveryCountIsZero()
        ' CanDeleteStatements is True only when every count query returns 0: Timesheet alone gives
        ' 0, so True; adding the Employee count for id 1, which is 1, makes it False.
        Dim lo_Checks As New Collection
        lo_Checks.Add("SELECT COUNT(1) FROM Timesheet WHERE empID = 1")
        Assert.True(clsDataStore.Access.CanDeleteStatements(lo_Checks))
        lo_Checks.Add("SELECT COUNT(1) FROM Employee WHERE empID = 1")
        Assert.False(clsDataStore.Access.CanDeleteStatements(lo_Checks))
    End Sub

    <Fact>
    Public Sub ConditionBuilderAppendsToTheWhereClause()
        Dim lo_Builder As New ClsConditionBuilder
        lo_Builder.BaseQuery = "SELECT COUNT(1) FROM Timesheet"
        ' Each Add is joined to the base query with AND after one WHERE: dates are written as
        ' #MM/dd/yyyy#, Contains becomes LIKE '%…%', and the enum value appears as its number (5
        ' in the expected text).
        lo_Builder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, #1/1/2015#, #1/31/2015#, True)
        lo_Builder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1L, Nothing, True)
        lo_Builder.Add("tmStatus_syscID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, eSysChild.Rejected)
        lo_Builder.Add("tmNotes", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, "site")
        lo_Builder.Add("tmNoOfHours", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.NumericType, 2)
        lo_Builder.Add("tmOTHours", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.NumericType, 1.5)
        Assert.Equal("SELECT COUNT(1) FROM Timesheet WHERE tmDate BETWEEN #01/01/2015# AND #01/31/2015# AND empID = 1" &
                     " AND tmStatus_syscID <> 5 AND tmNotes LIKE '%site%' AND tmNoOfHours >= 2 AND tmOTHours <= 1.5", lo_Builder.GetQuery())

        ' Of these two rows, only the 2015-01-31 one falls inside BETWEEN #01/01/2015# AND
        ' #01/31/2015#, so the count is 1, which shows the end date is included.
        clsDataStore.Access.InsertStatement("INSERT INTO Timesheet (tmDate, empID, tmStatus_syscID, tmNotes, tmNoOfHours, tmOTHours) VALUES ('2015-01-31', 1, 4, 'on site', 8, 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO Timesheet (tmDate, empID, tmStatus_syscID, tmNotes, tmNoOfHours, tmOTHours) VALUES ('2015-02-01', 1, 4, 'on site', 8, 1)")
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue(lo_Builder.GetQuery())))

        lo_Builder = New ClsConditionBuilder
        ' The base query already carries a WHERE here, and the date is given as text; the count of
        ' 1 is the 2015-02-01 row inserted above.
        lo_Builder.BaseQuery = "SELECT COUNT(1) FROM Timesheet WHERE empID = 1"
        lo_Builder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, "2015-02-01")
        Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue(lo_Builder.GetQuery())))
    End Sub

    <Fact>
    Public Sub JetSqlThatTheScreensSendRuns()
        clsDataStore.Access.InsertStatement("INSERT INTO Timesheet (tmDate, empID, tmNoOfHours) VALUES ('2015-03-02', 1, 7.5)")
        ' Jet-style SQL as the screens send it: & concatenation, IIf, isnull, Format, #date#
        ' literals, TOP and Year/Month, plus the ClsFieldParser helpers. ORDER BY empID with TOP 1
        ' picks Admin.
        Dim lo_Row As DataRow = clsDataStore.Access.FillStatement(
            "SELECT TOP 1 empName & ' (' & empLoginID & ')' AS Who, IIf(isnull(empLeaveDate) = True, 'active', 'left') AS State," &
            " Format(#03/02/2015#, 'dd/MM/yyyy') AS Shown, " & ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "#03/01/2015#", "#03/04/2015#") & " AS Days," &
            " " & ClsFieldParser.DbDatePart(ClsFieldParser.DateInterval.month, ClsFieldParser.DbDateAdd(ClsFieldParser.DateInterval.month, 1, "#03/02/2015#")) & " AS NextMonth," &
            " " & ClsFieldParser.FieldIsNull("empCostPerHr", 0) & " AS Cost," &
            " (SELECT " & ClsFieldParser.ConvertToNumber("SUM(tmNoOfHours)", 18, 2) & " FROM Timesheet WHERE tmDate = #03/02/2015# AND Year(tmDate) = 2015 AND Month(tmDate) = 3) AS Hours" &
            " FROM Employee ORDER BY empID").Rows(0)
        Assert.Equal("Admin (galbetia)", lo_Row("Who"))
        Assert.Equal("active", lo_Row("State"))
        ' Format with dd/MM/yyyy puts the day first, so #03/02/2015# shows as 02/03/2015.
        Assert.Equal("02/03/2015", lo_Row("Shown"))
        ' The day difference from #03/01/2015# to #03/04/2015# is 3; the next line adds one month
        ' to March 2, giving month 4.
        Assert.Equal(3L, CLng(lo_Row("Days")))
        Assert.Equal(4L, CLng(lo_Row("NextMonth")))
        ' FieldIsNull with 0 yields 0 for Admin's cost; Hours is the 7.5 row inserted above,
        ' summed through ConvertToNumber.
        Assert.Equal(0L, CLng(lo_Row("Cost")))
        Assert.Equal(7.5, CDbl(lo_Row("Hours")))
    End Sub
End Class

''' <summary>The INI file and the password encryption the settings screens rest on.</summary>
Public Class SettingsHelperTests
    <Fact>
    Public Sub IniWritesReadsBackDefaultsAndDeletes()
        ' A GUID name gives a file that does not exist yet, so the first read must return the
        ' default passed in.
        Dim ls_Ini As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".ini")
        Assert.Equal("<<Not Defined>>", INIReadWrite.INIRead(ls_Ini, "Backup", "Path", "<<Not Defined>>"))
        INIReadWrite.INIWrite(ls_Ini, "Backup", "Path", "/tmp/bk")
        INIReadWrite.INIWrite(ls_Ini, "App", "Path", "/tmp/app")
        ' Writing the same key again replaces its value; the read below uses lower-case section
        ' and key and still finds /tmp/bk2.
        INIReadWrite.INIWrite(ls_Ini, "Backup", "Path", "/tmp/bk2")
        Assert.Equal("/tmp/bk2", INIReadWrite.INIRead(ls_Ini, "backup", "path", ""))
        ' Deleting Backup/Path leaves the App section alone, and App is then read without a
        ' default argument.
        INIReadWrite.INIDelete(ls_Ini, "Backup", "Path")
        Assert.Equal("", INIReadWrite.INIRead(ls_Ini, "Backup", "Path", ""))
        Assert.Equal("/tmp/app", INIReadWrite.INIRead(ls_Ini, "App", "Path"))
    End Sub

    <Fact>
    Public Sub EncryptedPasswordDecryptsBack()
        ' Encrypt must change the text and Decrypt must return it exactly, spaces included.
        Dim ls_Secret As String = ClsEncryptDecrypt.Encrypt("s3cret pass")
        Assert.NotEqual("s3cret pass", ls_Secret)
        Assert.Equal("s3cret pass", ClsEncryptDecrypt.Decrypt(ls_Secret))
    End Sub
End Class
