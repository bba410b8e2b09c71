' Creates the tables and seed data for an application database on a SQL Server, using the server,
' database name, user ID and password typed into the form, and saves those settings to an INI
' file. Both buttons first run wf_Isvalid, which flags empty fields, and then
' wf_CheckConnectivity, which opens and closes a throwaway SqlConnection to the named database.
' The create path then starts a transaction on the shared OTrans object, sends a USE statement,
' runs wp_RunScripts and writes the INI before committing. Any exception on that path rolls the
' transaction back. The database must already exist, because the probe connects to it by name.
Imports System.Data.SqlClient

''' <summary>
''' The form holds one piece of state, the OTrans transaction object, which is created with the form
''' and reused by every create attempt. wp_RunScripts sends its statements through OTrans without
''' naming a database. It therefore depends on btnCreateDatabase_Click having called
''' BeginTransaction_SQL_Temp and sent the USE statement first. The ITransaction members other than
''' wf_Isvalid are present only to satisfy the interface.
''' </summary>
Public Class frmCreateDatabase

    Implements ITransaction
    'Create the object for database connectivity
    Private OTrans As New clsDataStore.Access.Transaction


    ''' <summary>
    ''' Final validation before saving and deleting
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Checks the four text boxes and reports through the epCdb ErrorProvider instead of
        ' message boxes. It returns False when any field is blank and True when all four hold
        ' something. Both buttons call it before doing anything else, so a False result stops both
        ' the verify and the create paths before any connection is opened.
        Try
            ' The result starts as True and each failed check sets it False. The checks don't stop
            ' at the first failure, so every empty field gets its error icon in one pass. For
            ' example, a blank server and a blank password mark both boxes at once.
            wf_Isvalid = True
            ' Trim makes text made only of spaces count as empty. For example, "   " trims to ""
            ' and raises the server error, while " srv " passes because something is left after
            ' trimming.
            If Trim(Me.txtServer.Text) = "" Then
                Me.epCdb.SetError(Me.txtServer, "Please enter server name")
                wf_Isvalid = False
            Else
                ' Passing an empty message removes any icon left from an earlier failed attempt,
                ' so a field the user has since filled in loses its error mark when validation
                ' runs again.
                Me.epCdb.SetError(Me.txtServer, "")
            End If


            ' The database-name check works the same way. The name is later used both as the
            ' connection's InitialCatalog and inside the USE statement.
            If Trim(Me.txtdbname.Text) = "" Then
                Me.epCdb.SetError(Me.txtdbname, "Please enter database name")
                wf_Isvalid = False
            Else
                Me.epCdb.SetError(Me.txtdbname, "")
            End If

            ' The user-ID check is needed because the probe connection always uses SQL login
            ' fields, UserID and Password, and never integrated security.
            If Trim(Me.txtuserid.Text) = "" Then
                Me.epCdb.SetError(Me.txtuserid, "Please enter user ID")
                wf_Isvalid = False
            Else
                Me.epCdb.SetError(Me.txtuserid, "")
            End If

            ' A password of only spaces is rejected here, even though such a value would otherwise
            ' be sent as typed to the connection.
            If Trim(Me.txtpwd.Text) = "" Then
                Me.epCdb.SetError(Me.txtpwd, "Please enter password")
                wf_Isvalid = False
            Else
                Me.epCdb.SetError(Me.txtpwd, "")
            End If

            ' At this point the result is already False. Exit Function returns that value and
            ' skips the final True assignment.
            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            End If


            ' This line is reached only when all four trimmed fields are non-empty. It restates
            ' the True set at the start.
            wf_Isvalid = True
        Catch ex As Exception
            ' An exception is shown in a message box and is not rethrown. Callers therefore always
            ' get a Boolean back and never see an exception from this method.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    ''' <summary>
    ''' This and the following ITransaction members have empty bodies. Within this form only
    ''' wf_Isvalid, of all the interface members, is ever called, by the two button handlers.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' Runs the same validation and connection probe as the create button but touches nothing else.
    ''' It starts no transaction, runs no scripts and writes no INI values, so it can be pressed any
    ''' number of times.
    ''' </summary>
    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        ' The wait cursor covers the connection attempt, which can take several seconds when the
        ' server can't be reached.
        Me.Cursor = Cursors.WaitCursor

        Try
            'cheking connection 
            If wf_Isvalid() = True Then
                ' A True result means a connection to the named database on the named server
                ' opened with the given login. A False result covers every failure reason alike,
                ' because the probe swallows the exception text.
                If wf_CheckConnectivity() Then
                    MsgBox(" SQL Connection ...  OK " & vbCr & vbLf, MsgBoxStyle.Information, "TimeTracker")
                Else
                    MsgBox(" SQL Connection ...   Not OK" & vbCr & vbLf, MsgBoxStyle.Critical, "TimeTracker")
                End If
            End If
        Catch ex As Exception
            ' Exceptions from the handler itself are reported here. Validation and probe failures
            ' have already been handled inside those methods.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try

        ' This line is reached after the Try on every path, because the Catch doesn't rethrow. The
        ' cursor is therefore always restored.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Creates the schema in the named database and stores the connection settings. The steps run
    ''' in this order: validate, probe, begin transaction, USE, scripts, INI writes, commit, then
    ''' exit the application. Each step after the probe runs only if the one before it didn't throw,
    ''' and any exception from them goes to the Catch, which rolls back.
    ''' </summary>
    Private Sub btnCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateDatabase.Click
        ' The cursor stays as a wait cursor through the script run, which sends several hundred
        ' statements one after another.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' When validation fails, the field icons are already set. The handler falls through
            ' without a message, starts no transaction and has nothing to roll back.
            If wf_Isvalid() = True Then
                'cheking connection and creating database
                If wf_CheckConnectivity() Then

                    ' The USE statement built below wraps the trimmed database name in square
                    ' brackets and doubles every "]" inside it. A name such as "Time]Data"
                    ' therefore becomes USE [Time]]Data] and still reads as one identifier. Spaces
                    ' inside the name are kept, and only outer spaces are removed.
                    Dim sqlStatement As String

                    ' The transaction is begun before the USE statement, the scripts and the
                    ' commit, all of which go through this same OTrans object. The Catch below
                    ' calls RollbackTransaction on that object, so this call has to come first on
                    ' the create path.
                    Me.OTrans.BeginTransaction_SQL_Temp()

                    'USE Query will be run immedately after connecting to any database
                    'whether it is master or any other database other than the newly created one.  
                    'USE "your database name" will give a SQL context to your scripts. 

                    sqlStatement = "USE [" & Trim(txtdbname.Text).Replace("]", "]]") & "]" 'new database name

                    'This will change database context to  new database for all further SQL queries until 
                    'the connection is dropped or context is switched to some other database.

                    Me.OTrans.UpdateStatement_SQL_Temp(sqlStatement)

                    'run creation scripts
                    wp_RunScripts()

                    'write ini file
                    INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "Server", txtServer.Text)
                    ' The INI writes are reached only after wp_RunScripts returned without
                    ' throwing, because any script error jumps straight to the Catch. All four
                    ' values go into the SqlServer section of the file at
                    ' modConnection.sl_INIPath.
                    INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "DatabaseName", txtdbname.Text)
                    ' The user ID is written as typed. The database name on the line above is also
                    ' written as typed, not trimmed.
                    INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "UserID", txtuserid.Text)
                    ' Only the password is passed through ClsEncryptDecrypt.Encrypt before it is
                    ' written. The server, database name and user ID are stored in readable form.
                    INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "Password", ClsEncryptDecrypt.Encrypt((txtpwd.Text)))

                    ' The commit is the last database call on the success path. It comes after the
                    ' INI writes, so an exception from the commit still reaches the rollback in
                    ' the Catch.
                    Me.OTrans.CommitTransaction()
                    ' The message tells the user to restart. The handler does not reload the new
                    ' INI values into the running application.
                    MsgBox("Database created successfully!" & vbCr & vbLf & "You need to restart your application before new settings will take effect.", MsgBoxStyle.Information, "TimeTracker")
                    ' Application.Exit closes the whole application, not just this form.
                    Application.Exit()
                Else
                    ' Reached when the probe can't open a connection. This path has started no
                    ' transaction, so nothing needs rolling back. A missing database, a wrong
                    ' server name and a rejected login all end here.
                    MsgBox("Please check database setting.", MsgBoxStyle.Critical, "TimeTracker")
                End If
            End If


        Catch ex As Exception
            ' Any exception raised after the probe lands here. That includes exceptions from
            ' BeginTransaction_SQL_Temp, the USE statement, a script, an INI write or the commit.
            ' RollbackTransaction is called before the message, so the error text is shown only
            ' after the rollback attempt.
            Me.OTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        ' The Catch doesn't rethrow, so this reset runs whether the create succeeded, failed
        ' validation, failed the probe or threw.
        Me.Cursor = Cursors.Arrow
    End Sub



    ''' <summary>
    ''' Closes only this form. The Try exists so that an exception raised while the form closes is
    ''' shown in a message box instead of escaping the handler.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try

            ' Closing the form doesn't touch OTrans. A transaction begun by the create button has
            ' already been committed or rolled back by the time the handler returns.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Probes the four entered values by opening a brand-new SqlConnection and closing it straight
    ''' away. It returns True when Open succeeds and False when anything in the Try throws. The
    ''' connection is never handed to OTrans or kept after the method returns.
    ''' </summary>
    Private Function wf_CheckConnectivity() As Boolean
        Dim sqlCon As SqlConnection
        sqlCon = New SqlConnection
        Try
            ' SqlConnectionStringBuilder quotes each value as needed. A password such as "a;b"
            ' therefore stays one value and does not split the connection string into extra
            ' keywords.
            Dim csb As New SqlConnectionStringBuilder
            ' With PersistSecurityInfo False, the password is not returned by the ConnectionString
            ' property once the connection is open.
            csb.PersistSecurityInfo = False
            ' The user ID and password are taken as typed, not trimmed. A trailing space in the
            ' password, for example "abc ", is sent with the space, while validation only checked
            ' that the trimmed text is not empty.
            csb.UserID = txtuserid.Text
            csb.Password = Me.txtpwd.Text
            ' Setting InitialCatalog to the entered name means Open fails when that database
            ' doesn't exist or the login can't open it. The create path therefore works only on a
            ' database that already exists.
            csb.InitialCatalog = txtdbname.Text
            ' DataSource is the server text as typed, so an instance name or port written into the
            ' text box is passed straight through.
            csb.DataSource = txtServer.Text
            ' The finished builder string is assigned before Open, because the connection reads
            ' its target and credentials only from this property.
            sqlCon.ConnectionString = csb.ConnectionString
            ' Open throws for an unreachable server, a rejected login or a database it can't open.
            ' All of these go to the Catch and give False.
            sqlCon.Open()
            ' After Open returns without an exception, the state is no longer Closed, so this
            ' branch gives True.
            If sqlCon.State <> ConnectionState.Closed Then
                wf_CheckConnectivity = True
            Else
                wf_CheckConnectivity = True
            End If

        Catch ex As Exception
            ' The exception detail is discarded. Callers see only False and show a generic
            ' message.
            wf_CheckConnectivity = False

        Finally
            ' Finally runs on both outcomes, so the probe connection is always closed and
            ' disposed, even when Open threw and the connection was never opened.
            sqlCon.Close()
            sqlCon.Dispose()
            sqlCon = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends the whole schema and seed script to the current database as a fixed list of statements
    ''' through OTrans. It first creates every table and adds their primary keys, then inserts the
    ''' version row, the first employee, modules, profiles, profile rights, system settings and
    ''' lookup parents and children. Order matters in several places. Each CREATE TABLE must come
    ''' before its ALTER and its inserts, identity_insert must be on only around explicit IDs, and
    ''' the auto-numbered inserts rely on each IDENTITY(1,1) table being empty so IDs start at 1.
    ''' Running it against a database that already has these tables makes the first CREATE TABLE
    ''' fail.
    ''' </summary>
    Private Sub wp_RunScripts()
        ' The method does no cleanup of its own. Any failing statement ends the run at that point,
        ' and the exception travels up to btnCreateDatabase_Click, where the rollback happens.
        Try
            ' Most key columns are numeric(18,0) IDENTITY(1,1), so a table's first auto-numbered
            ' row gets 1 and each later one the next number. No foreign keys are declared anywhere
            ' in this script. Columns such as empID or pmID are plain numbers that the database
            ' never checks against the tables they name.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [AdhocEmployee](  [ateID] [numeric](18, 0) IDENTITY(1,1),  [ateReportingMngr_EmpID] [numeric](18, 0),  [empID] [numeric](18, 0))")
            ' The primary key is added in a separate ALTER without a constraint name, so SQL
            ' Server makes up the name. Code that later needs to drop or change the key must look
            ' the name up first.
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE AdhocEmployee ADD PRIMARY KEY (ateID)")


            ' This table follows the same pattern: an identity key, plain numeric link columns and
            ' a separate, unnamed primary key.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [AdhocProjectEmployee]( [apeID] [numeric](18, 0) IDENTITY(1,1), [empID] [numeric](18, 0), [pmID] [numeric](18, 0))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE AdhocProjectEmployee ADD PRIMARY KEY (apeID)")

            ' The filename and notes columns are varchar(255) with no NOT NULL, so inserts may
            ' leave either one empty (NULL).
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [AttachmentExpense](  [aexID] [numeric](18, 0) IDENTITY(1,1) , [expID] [numeric](18, 0) , [aexFilename] [varchar](255), [aexNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE AttachmentExpense ADD PRIMARY KEY (aexID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [AttachmentTimesheet](  [atmID] [numeric](18, 0) IDENTITY(1,1), [tmID] [numeric](18, 0), [atmFilename] [varchar](255), [atmNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE AttachmentTimesheet ADD PRIMARY KEY (atmID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [AttachmentTimesheetDetail](  [atmdID] [numeric](18, 0) IDENTITY(1,1), [tmdID] [numeric](18, 0), [atmdFilename] [varchar](255), [atmdNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE AttachmentTimesheetDetail ADD PRIMARY KEY (atmdID)")

            ' DataVersion is the only table created here with no identity column and no primary
            ' key. Its davID is supplied explicitly by the version insert that follows the table
            ' creation.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [DataVersion](  [davID] [int], [davDate] [datetime], [davDescription] [varchar](255))")

            ' Columns ending in _usrcID, _syscID or _empID use the key names of usrChild, sysChild
            ' and Employee, but no constraint ties them together. The CREATE declares the key as
            ' empId while the ALTER below names empID. That match depends on a case-insensitive
            ' database collation.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Employee](  [empId] [numeric](18, 0) IDENTITY(1,1), [empName] [varchar](100), [empAddress] [varchar](255), [empTelNo] [varchar](25), [empMobileNo] [varchar](25), [empEmail] [varchar](25), [empDesig_usrcID] [numeric](18, 0), [empJoinDate] [datetime], [empLeaveDate] [datetime], [empLeaveReason_usrcID] [numeric](18, 0), [empNotes] [varchar](100), [empLoginID] [varchar](10), [empPassword] [varchar](10), [profID] [numeric](18, 0), [empCostPerHr] [numeric](18, 2), [empLOB] [varchar](25), [empLOC] [varchar](25), [empCC] [varchar](25), [empReportingMngr_empID] [numeric](18, 0), [hlid] [numeric](18, 0), [empbasehrs] [numeric](18, 2), [empBackdtEntryDays] [numeric](18, 0), [empLeaveEffectiveDate] [datetime], [empOTCostPerHr] [numeric](18,2), [empIsActive] [bit])")
            ' Employee's key is added like the others. The first employee row seeded later
            ' therefore gets empID 1.
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Employee ADD PRIMARY KEY (empID)")

            ' EmployeeLeave pairs an employee with a Leave row through empID and lvID and holds a
            ' day count. Neither link is enforced.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [EmployeeLeave](  [elvID] [numeric](18, 0) IDENTITY(1,1), [empID] [numeric](18, 0), [lvID] [numeric](18, 0), [elvDays] [numeric](18, 0))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE EmployeeLeave ADD PRIMARY KEY (elvID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [EmployeeProject](  [epId] [numeric](18, 0) IDENTITY(1,1), [empId] [numeric](18, 0), [pmId] [numeric](18, 0))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE EmployeeProject ADD PRIMARY KEY (epId)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [EmployeeTask](  [etId] [numeric](18, 0) IDENTITY(1,1), [empID] [numeric](18, 0), [tsID] [numeric](18, 0))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE EmployeeTask ADD PRIMARY KEY (etId)")

            ' Expense holds plain link columns named after the keys of Employee, Project, Work,
            ' Task, SubTask and SubmitExpense, plus a status column named like the sysChild key.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Expense](  [expID] [numeric](18, 0) IDENTITY(1,1), [expDate] [datetime], [expDescription] [nvarchar](100), [expTotalAmount] [numeric](18, 2), [empID] [numeric](18, 0), [pmID] [numeric](18, 0), [wmID] [numeric](18, 0), [tsID] [numeric](18, 0), [stsID] [numeric](18, 0), [expStatus_syscID] [numeric](18, 0), [seID] [numeric](18, 0))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Expense ADD PRIMARY KEY (expID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [ExpenseDetail](  [exdID] [numeric](18, 0) IDENTITY(1,1), [expID] [numeric](18, 0), [exdType_usrcID] [numeric](18, 0), [exdDescription] [varchar](100), [exdAmount] [numeric](18, 2))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE ExpenseDetail ADD PRIMARY KEY (exdID)")

            ' ForgotTimesheetRequest keeps both the request date and the timesheet date it refers
            ' to, along with status, reason and status-date columns.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [ForgotTimesheetRequest](  [ftrID] [numeric](18, 0) IDENTITY(1,1), [empID] [numeric](18, 0), [ftrDate] [datetime], [ftrTimesheetDate] [datetime], [ftrModifiedDate] [datetime], [ftrReportingMngr_empID] [numeric](18, 0), [ftrReason] [varchar](255), [ftrStatus_syscID] [numeric](18, 0), [ftrStatusReason] [varchar](255), [ftrStatusDate] [datetime])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE ForgotTimesheetRequest ADD PRIMARY KEY (ftrID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [FtpExpense](  [fexID] [numeric](18, 0) IDENTITY(1,1), [expID] [numeric](18, 0), [fexFileName] [varchar](255), [fexNotes] [varchar](255), [fexFilesize] [numeric](18, 2))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE FtpExpense ADD PRIMARY KEY (fexID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [FtpTimesheet](  [ftmID] [numeric](18, 0) IDENTITY(1,1), [tmID] [numeric](18, 0), [ftmFileName] [varchar](255), [ftmNotes] [varchar](255), [ftmFilesize] [numeric](18, 2))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE FtpTimesheet ADD PRIMARY KEY (ftmID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [FtpTimesheetDetail](  [ftmdID] [numeric](18, 0) IDENTITY(1,1), [tmdID] [numeric](18, 0), [ftmdFileName] [varchar](255), [ftmdNotes] [varchar](255), [ftmdFilesize] [numeric](18, 2))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE FtpTimesheetDetail ADD PRIMARY KEY (ftmdID)")

            ' Holiday is created before HolidayList. HolidayList's hlID column, like Employee's
            ' hlid, is a plain number carrying Holiday's key name.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Holiday](  [hlID] [numeric](18, 0) IDENTITY(1,1), [hlName] [varchar](255), [hlDescription] [varchar](255),[hlIsActive] [Bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Holiday ADD PRIMARY KEY (hlID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [HolidayList](  [hllID] [numeric](18, 0) IDENTITY(1,1), [hlID] [numeric](18, 0), [hllDate] [datetime], [hllName] [varchar](100), [hllNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE HolidayList ADD PRIMARY KEY (hllID)")

            ' Leave stores three bit flags next to its day count: needs approval, include holiday
            ' and is active.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Leave](  [lvID] [numeric](18, 0) IDENTITY(1,1), [lvName] [varchar](100), [lvNeedsApproval] [bit], [lvNotes] [varchar](255), [lvNoOfDays] [numeric](18, 0), [lvIncludeHoliday] [bit],[lvIsActive] [bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Leave ADD PRIMARY KEY (lvID)")

            ' LicensedTo and Registration use int IDENTITY keys, where most tables use
            ' numeric(18,0).
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [LicensedTo](  [licID] [int] IDENTITY(1,1), [licName] [varchar](255), [licContactPerson] [varchar](255), [licAddress] [varchar](255), [licTelephone] [varchar](255), [licEmail] [varchar](255), [licwebsite] [varchar](255), [licMobile] [varchar](255), [licRegistrationDate] [datetime], [licNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE LicensedTo ADD PRIMARY KEY (licID)")

            ' Registration's key follows the same separate ALTER pattern, even though the table
            ' has only four columns.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Registration](  [regID] [int] IDENTITY(1,1), [regDate] [DateTime], [regTypeID] [int], [regtext][Varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Registration ADD PRIMARY KEY (regID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [LinkExpense](  [lexID] [numeric](18, 0) IDENTITY(1,1), [expID] [numeric](18, 0), [lexFilePath] [varchar](255), [lexFileName] [varchar](255), [lexNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE LinkExpense ADD PRIMARY KEY (lexID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [LinkTimesheet](  [ltmID] [numeric](18, 0) IDENTITY(1,1), [tmID] [numeric](18, 0), [ltmFilePath] [varchar](255), [ltmFilename] [varchar](255), [ltmNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE LinkTimesheet ADD PRIMARY KEY (ltmID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [LinkTimesheetDetail](  [ltmdID] [numeric](18, 0) IDENTITY(1,1), [tmdID] [numeric](18, 0), [ltmdFilePath] [varchar](255), [ltmdFilename] [varchar](255), [ltmdNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE LinkTimesheetDetail ADD PRIMARY KEY (ltmdID)")

            ' The Modules key values matter more than most. The ProfileRights inserts below quote
            ' modID numbers literally, so they only line up with the module names if these IDs
            ' come out exactly as expected.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Modules](  [modID] [numeric](18, 0) IDENTITY(1,1), [modName] [varchar](50))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Modules ADD PRIMARY KEY (modID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [OTReasonTimesheet](  [ortID] [numeric](18, 0) IDENTITY(1,1), [tmID] [numeric](18, 0), [ortReason_usrcID] [numeric](18, 0), [ortDescription] [varchar](255), [ortHours] [numeric](18, 2))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE OTReasonTimesheet ADD PRIMARY KEY (ortID)")

            ' Profile's first row is auto-numbered and the later ones get explicit IDs.
            ' ProfileRights relies on both.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Profile]( [profID] [numeric](18, 0) IDENTITY(1,1), [profName] [varchar](100))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Profile ADD PRIMARY KEY (profID)")

            ' ProfileRights holds one row per profile and module pair, with seven bit flags in the
            ' order add, edit, delete, view, print, cancel and export.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [ProfileRights](  [prID] [numeric](18, 0) IDENTITY(1,1), [modID] [numeric](18, 0), [profID] [numeric](18, 0), [prCanAdd] [bit], [prCanEdit] [bit], [prCanDelete] [bit], [prCanView] [bit], [prCanPrint] [bit], [prCanCancel] [bit], [prCanExport] [bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE ProfileRights ADD PRIMARY KEY (prID)")

            ' Project's key is named PMID, the name the other tables use for their project link
            ' columns.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Project](  [PMID] [numeric](18, 0) IDENTITY(1,1), [PMName] [varchar](100), [PMDescription] [varchar](255), [PMStartDate] [datetime], [PMEndDate] [datetime], [PMNotes] [varchar](255), [empID] [numeric](18, 0),[PMEstimatedHours] [numeric](18,2), [PMEstimatedCost] [numeric] (18,2),[PMIsActive] [bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Project ADD PRIMARY KEY (PMID)")

            ' RequestLeave keeps both the current status reason and the last reject reason, each
            ' as varchar(255).
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [RequestLeave](  [rlID] [numeric](18, 0) IDENTITY(1,1), [empID] [numeric](18, 0), [rlAppliedDate] [datetime], [rlType_usrcID] [numeric](18, 0), [rlFromDate] [datetime], [rlToDate] [datetime], [rlStatus_syscID] [numeric](18, 0), [rlStatusReason] [varchar](255), [rlNotes] [varchar](100), [rlReportingMngr_empid] [numeric](18, 0), [rlStatusdate] [datetime], [rlLastRejectReason] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE RequestLeave ADD PRIMARY KEY (rlID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [SubmitExpense](  [seID] [numeric](18, 0) IDENTITY(1,1), [empID] [numeric](18, 0), [seDate] [datetime], [seFromDate] [datetime], [seToDate] [datetime], [seStatus_syscID] [numeric](18, 0), [seStatusReason] [varchar](255), [seReportingMngr_empid] [numeric](18, 0), [seStatusDate] [datetime], [seLastRejectReason] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE SubmitExpense ADD PRIMARY KEY (seID)")

            ' SubmitTimesheet mirrors SubmitExpense's columns and adds notes and a stmExpense bit.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [SubmitTimesheet](  [stmID] [numeric](18, 0) IDENTITY(1,1), [empID] [numeric](18, 0), [stmDate] [datetime], [stmFromDate] [datetime], [stmToDate] [datetime], [stmStatus_syscID] [numeric](18, 0), [stmStatusReason] [varchar](255), [stmReportingMngr_empid] [numeric](18, 0), [stmStatusdate] [datetime], [stmLastRejectReason] [varchar](255), [stmNotes] [varchar](255), [stmExpense] [bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE SubmitTimesheet ADD PRIMARY KEY (stmID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [SubTask](  [stsID] [numeric](18, 0) IDENTITY(1,1), [tsID] [numeric](18, 0), [stsName] [varchar](100), [stsDescription] [varchar](255), [stsISActive] [bit], [stsNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE SubTask ADD PRIMARY KEY (stsID)")

            ' sysChild is created and later filled before sysParent. That order is allowed only
            ' because no foreign key links the two tables.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [sysChild](  [syscID] [numeric](18, 0) IDENTITY(1,1), [syspID] [numeric](18, 0), [syscName] [varchar](25), [syscIsActive] [bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE sysChild ADD PRIMARY KEY (syscID)")

            ' sysParent's rows are inserted after sysChild's but still receive syspID 1, 2 and 3,
            ' the numbers the child rows already point to.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [sysParent](  [syspID] [numeric](18, 0) IDENTITY(1,1), [syspName] [varchar](25))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE sysParent ADD PRIMARY KEY (syspID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Task]( [tsID] [numeric](18, 0) IDENTITY(1,1), [tsName] [varchar](100), [tsDescription] [varchar](255), [tsISActive] [bit], [tsNotes] [varchar](255), [tsFwdCapture] [bit], [tsIncludeInWrkHrs] [bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Task ADD PRIMARY KEY (tsID)")

            ' Timesheet links to a holiday list entry, a leave, a leave request, a submission and
            ' an expense through plain numeric columns.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Timesheet]( [tmID] [numeric](18, 0) IDENTITY(1,1), [tmDate] [datetime], [tmOTHours] [numeric](18, 2), [tmNoOfHours] [numeric](18, 2), [empID] [numeric](18, 0), [tmNotes] [varchar](255), [hllID] [numeric](18, 0), [tmStatus_syscID] [numeric](18, 0), [lvID] [numeric](18, 0), [lvType_syscID] [numeric](18, 0), [rlID] [numeric](18, 0), [stmID] [numeric](18, 0), [expID] [numeric](18, 0), [tmlvNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Timesheet ADD PRIMARY KEY (tmID)")

            ' TimeSheetDetail holds from and to times plus an hour count for each row. Nothing in
            ' the schema forces the hour count to match the time span.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [TimeSheetDetail](  [tmdID] [numeric](18, 0) IDENTITY(1,1), [tmID] [numeric](18, 0), [PMID] [numeric](18, 0), [WMID] [numeric](18, 0), [tsID] [numeric](18, 0), [stsID] [numeric](18, 0), [TmdFromTime] [datetime], [TmdToTime] [datetime], [tmdNoOfHours] [numeric](18, 2), [tmdtNotes] [varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE TimeSheetDetail ADD PRIMARY KEY (tmdID)")

            ' UserSettings offers one column of each kind (text, number, date and yes/no) for a
            ' named setting held per employee.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [UserSettings]( [usetID] [numeric](18, 0) IDENTITY(1,1), [ssetID] [numeric](18, 0), [usetName] [varchar](255), [usetText] [varchar](255), [usetNumber] [numeric](18, 0), [usetDate] [datetime], [usetYesNo] [bit], [empID] [numeric](18, 0))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE UserSettings ADD PRIMARY KEY (usetID)")

            ' usrChild is created here, but the script seeds no rows for it. Only its parent table
            ' receives data.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [usrChild]( [usrcID] [numeric](18, 0) IDENTITY(1,1), [usrpID] [numeric](18, 0), [usrcName] [varchar](100),[usrcIsActive] [bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE usrChild ADD PRIMARY KEY (usrcID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [usrParent]( [usrpID] [numeric](18, 0) IDENTITY(1,1), [usrpName] [varchar](25))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE usrParent ADD PRIMARY KEY (usrpID)")

            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [Work]( [WMID] [numeric](18, 0) IDENTITY(1,1), [WMName] [varchar](100), [PMId] [numeric](18, 0), [WMDescription] [varchar](255), [WMStartDate] [datetime], [WMEndDate] [datetime], [WMNotes] [varchar](255), [WMType_usrcID] [numeric](18, 0),[WMIsActive] [bit])")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE Work ADD PRIMARY KEY (WMID)")

            ' SystemSettingsParent is created before SystemSettingsChild, and its rows are
            ' inserted first too.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [SystemSettingsParent]([sspID] [numeric](18, 0) IDENTITY(1,1),[sspName][varchar](255))")
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE SystemSettingsParent ADD PRIMARY KEY (sspID)")

            ' SystemSettingsChild has ten generic text, number, date and yes/no columns. sspID is
            ' explicitly NULL-able.
            OTrans.UpdateStatement_SQL_Temp("CREATE TABLE [SystemSettingsChild]([sscID] [numeric](18, 0) IDENTITY(1,1),[sspID] [numeric](18, 0) NULL,[sscText1] [varchar](255),[sscText2] [varchar](255),[sscText3] [varchar](255),[sscText4] [varchar](255),[sscText5] [varchar](255),[sscText6] [varchar](255),[sscText7] [varchar](255),[sscText8] [varchar](255),[sscText9] [varchar](255),[sscText10] [varchar](255),[sscNumber1] [numeric](18, 2),[sscNumber2] [numeric](18, 2),[sscNumber3] [numeric](18, 2),[sscNumber4] [numeric](18, 2),[sscNumber5] [numeric](18, 2),[sscNumber6] [numeric](18, 2),[sscNumber7] [numeric](18, 2),[sscNumber8] [numeric](18, 2),[sscNumber9] [numeric](18, 2),[sscNumber10] [numeric](18, 2),[sscDate1] [datetime],[sscDate2] [datetime],[sscDate3] [datetime],[sscDate4] [datetime],[sscDate5] [datetime],[sscDate6] [datetime],[sscDate7] [datetime],[sscDate8] [datetime],[sscDate9] [datetime],[sscDate10] [datetime],[sscYesNo1] [bit],[sscYesNo2] [bit],[sscYesNo3] [bit],[sscYesNo4] [bit],[sscYesNo5] [bit],[sscYesNo6] [bit],[sscYesNo7] [bit],[sscYesNo8] [bit],[sscYesNo9] [bit],[sscYesNo10] [bit])")
            ' This is the last schema statement. Every statement after it inserts data.
            OTrans.UpdateStatement_SQL_Temp("ALTER TABLE SystemSettingsChild ADD PRIMARY KEY (sscID)")


            'insert entry in version
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO DataVersion(davID,davDate,davDescription) VALUES(1,'2011-06-27','SystemSettingChild,systemSettingParent, Registration table add & PMEstimatedHours,PMEstimatedCost,EmpOTCostPerHour,IsActive columns add.LicensedTo old table dropped & recreate &  Control Panel,Data,Attachment Backup-Restore, rights added of modules.')")


            'insert record in Employee table 

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Employee(empName,empLoginID,empPassword,profID,empIsActive) VALUES('Admin','galbetia','demo',1,1)")


            'insert record in Modules table 

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Timesheet - Details')")
            ' In the freshly created table, these auto-numbered inserts get modID 1, 2, 3 and so
            ' on in the order written. The first, "My - Timesheet - Details", gets 1 and this one
            ' gets 2. Adding, removing or reordering a line in this run shifts every later ID and
            ' puts the literal modID numbers in ProfileRights out of step.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Timesheet - Submit')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Leave - Request')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Expense - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Expense -  Submit')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Reporting Manager - Timesheet - Approve')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Reporting Manager - Leave - Approve')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Reporting Manager - Expense - Approve')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - Master - Project')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - Master - Work')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - Master - Employee')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Master - Parameter')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Master - Project')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Master - Work')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Master - Task')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Master - Sub Task')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Master - Leave')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Timesheet - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Timesheet - Monthview')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Expense - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Leave - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Reports')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - MIS')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Adhoc Group - Timesheet')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Adhoc Group - Monthview')")
            ' "Admin - Profile Rights" is the 26th auto-numbered insert, so it gets modID 26.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Admin - Profile Rights')")

            'newly added modules on 1806
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Master - Holiday')")
            ' The two inserts here continue the count, so "Organization - Master - Employee" gets
            ' modID 28.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Organization - Master - Employee')")

            ' This insert gets modID 29, the first of the "My" screens numbered 29 to 34.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Timesheet - Monthview')")

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Timesheet - Forgot Timesheet')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Report')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - MIS')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - My Profile')")
            ' "My - Change Password" gets modID 34, which ends the 29 to 34 range that profiles 8,
            ' 9 and 10 all receive in full.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('My - Change Password')")

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - Timesheet - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - Timesheet - Monthview')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - Expense - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - Leave - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - Report')")
            ' The Project Manager screens here take modID 35 to 40. Only profiles 1 and 9 get
            ' rights on them.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Project Manager - MIS')")


            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Reporting Manager - Timesheet - Details')")
            ' This is the last auto-numbered module, and it gets modID 42. That is why each
            ' ProfileRights block runs from 1 to 42 before it jumps.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modName) VALUES('Reporting Manager - Timesheet - Monthview')")

            ' With identity_insert on, the next inserts supply modID themselves. SQL Server allows
            ' it on only one table per session at a time, so it must be turned off before Profile
            ' turns it on.
            OTrans.UpdateStatement_SQL_Temp("SET identity_insert Modules ON")

            ' The explicit IDs start at 46, which leaves 43 to 45 unused. The ProfileRights blocks
            ' skip the same gap.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(46,'ReportingManager-Timesheet-ApproveForgotTimesheet')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(47,'Reporting Manager - Expense - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(48,'Reporting Manager - Leave - Details')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(49,'Reporting Manager - Master - Employee')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(50,'Reporting Manager - Report')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(51,'Reporting Manager - MIS')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(52,'My - Pending Task')")

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(53,'Admin - Settings - Register To')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(54,'Admin - Settings - Control Panel')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(55,'Admin - Data - Backup')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(56,'Admin - Data - Restore')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(57,'Admin - Attachment - Backup')")
            ' 58 is the highest modID. Because an explicit value above the current identity moves
            ' the identity forward, an auto-numbered module added later would get 59.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO Modules(modID,modName) VALUES(58,'Admin - Attachment - Restore')")

            ' Turning identity_insert off here is what allows the Profile table to switch it on a
            ' few statements later.
            OTrans.UpdateStatement_SQL_Temp("SET identity_insert Modules OFF")

            'insert record in Profile table 

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO [Profile](ProfName) VALUES('Admin')")

            ' The auto-numbered "Admin" insert just before this line gets profID 1. That is the
            ' profID the seeded employee row and the first ProfileRights block use.
            OTrans.UpdateStatement_SQL_Temp("SET identity_insert Profile ON")

            ' Profiles get explicit IDs 8, 9 and 10. IDs 2 to 7 are left unused, and the
            ' ProfileRights blocks refer only to 1, 8, 9 and 10.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO [Profile](profID,ProfName) VALUES(8,'Member')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO [Profile](profID,ProfName) VALUES(9,'Project Manager')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO [Profile](profID,ProfName) VALUES(10,'Reporting Manager')")

            ' Switching identity_insert off here leaves the Profile identity at 10, so a later
            ' auto-numbered profile would get 11.
            OTrans.UpdateStatement_SQL_Temp("SET identity_insert Profile OFF")

            'insert record in ProfileRights table 

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(1,1,1,1,1,1,1,1,1)")
            ' Profile 1 gets every flag set to 1 on modules 1 to 42 and 46 to 58, which is 55
            ' rows. In each VALUES list the first two numbers are modID and profID, and the seven
            ' after them follow the column list.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(2,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(3,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(4,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(5,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(6,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(7,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(8,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(9,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(10,1,1,1,1,1,1,1,1)")
            ' modID 11 is the last of the 6 to 11 range, covering the Reporting Manager approval
            ' screens and the Project Manager master screens.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(11,1,1,1,1,1,1,1,1)")

            ' modID 12 to 28 are the Organization, Adhoc Group and Admin screens, plus the two
            ' extra Organization masters numbered 27 and 28.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(12,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(13,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(14,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(15,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(16,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(17,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(18,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(19,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(20,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(21,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(22,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(23,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(24,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(25,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(26,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(27,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(28,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(29,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(30,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(31,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(32,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(33,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(34,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(35,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(36,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(37,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(38,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(39,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(40,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(41,1,1,1,1,1,1,1,1)")
            ' modID 42 ends the auto-numbered range. No rows exist for 43 to 45, because no module
            ' has those IDs.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(42,1,1,1,1,1,1,1,1)")

            'newly added modules 
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(46,1,1,1,1,1,1,1,1)")
            ' These rows cover the explicit modID values 46 to 52 that were inserted with
            ' identity_insert on.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(47,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(48,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(49,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(50,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(51,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(52,1,1,1,1,1,1,1,1)")

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(53,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(54,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(55,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(56,1,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(57,1,1,1,1,1,1,1,1)")
            ' modID 58 is the last module, so profile 1 ends with 55 rows, one for each module ID
            ' that exists.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(58,1,1,1,1,1,1,1,1)")

            'profID=8

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(1,8,1,1,1,1,1,1,1)")
            ' Profile 8 gets a row for each of the same 55 modules. Every flag in a row is either
            ' all 1 or all 0. Full rights go to modules 1 to 5, 29 to 34 and 52, and zeros go
            ' everywhere else.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(2,8,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(3,8,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(4,8,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(5,8,1,1,1,1,1,1,1)")
            ' Where a profile has no access, the script still inserts a row of zeros instead of
            ' leaving the row out. Each profile and module pair therefore has exactly one row.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(6,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(7,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(8,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(9,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(10,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(11,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(12,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(13,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(14,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(15,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(16,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(17,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(18,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(19,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(20,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(21,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(22,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(23,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(24,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(25,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(26,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(27,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(28,8,0,0,0,0,0,0,0)")
            ' modID 29 to 34 are the remaining "My" screens, which every seeded profile receives
            ' in full.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(29,8,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(30,8,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(31,8,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(32,8,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(33,8,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(34,8,1,1,1,1,1,1,1)")
            ' modID 35 to 42 are Project Manager and Reporting Manager screens, so profile 8 gets
            ' zeros for them.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(35,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(36,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(37,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(38,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(39,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(40,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(41,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(42,8,0,0,0,0,0,0,0)")

            'newly added modules 
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(46,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(47,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(48,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(49,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(50,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(51,8,0,0,0,0,0,0,0)")
            ' modID 52, "My - Pending Task", is the only explicit-ID module with full rights for
            ' profile 8.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(52,8,1,1,1,1,1,1,1)")

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(53,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(54,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(55,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(56,8,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(57,8,0,0,0,0,0,0,0)")
            ' modID 53 to 58 are the Admin settings, backup and restore screens. Only profile 1
            ' gets them.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(58,8,0,0,0,0,0,0,0)")


            'prid=9

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(1,9,1,1,1,1,1,1,1)")
            ' Profile 9 gets full rights on modules 1 to 5, 9 to 11, 29 to 40 and 52, and zeros on
            ' the other rows. That is 55 rows, just like the other profiles.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(2,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(3,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(4,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(5,9,1,1,1,1,1,1,1)")
            ' modID 6 to 8 are the Reporting Manager approval screens, which profile 9 doesn't
            ' get.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(6,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(7,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(8,9,0,0,0,0,0,0,0)")
            ' modID 9 to 11 are the Project Manager master screens for project, work and employee.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(9,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(10,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(11,9,1,1,1,1,1,1,1)")
            ' modID 12 to 28 get zeros here as they do for profile 8, because every Organization
            ' and Admin screen belongs to profile 1 alone.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(12,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(13,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(14,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(15,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(16,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(17,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(18,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(19,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(20,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(21,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(22,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(23,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(24,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(25,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(26,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(27,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(28,9,0,0,0,0,0,0,0)")
            ' The run 29 to 40 joins the "My" screens (29 to 34) with the Project Manager
            ' timesheet, expense, leave, report and MIS screens (35 to 40).
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(29,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(30,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(31,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(32,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(33,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(34,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(35,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(36,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(37,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(38,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(39,9,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(40,9,1,1,1,1,1,1,1)")
            ' modID 41 and 42 are the Reporting Manager timesheet screens, so profile 9 gets zeros
            ' for them.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(41,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(42,9,0,0,0,0,0,0,0)")

            'newly added modules 
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(46,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(47,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(48,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(49,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(50,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(51,9,0,0,0,0,0,0,0)")
            ' As with profile 8, modID 52 is the only explicit-ID module that profile 9 gets in
            ' full.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(52,9,1,1,1,1,1,1,1)")

            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(53,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(54,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(55,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(56,9,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(57,9,0,0,0,0,0,0,0)")
            ' modID 58 ends profile 9's block, again at 55 rows.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(58,9,0,0,0,0,0,0,0)")

            'prID=10
            
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(1,10,1,1,1,1,1,1,1)")
            ' Profile 10 gets full rights on modules 1 to 8, 29 to 34, 41 to 42 and 46 to 52, and
            ' zeros on the rest. That is also 55 rows.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(2,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(3,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(4,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(5,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(6,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(7,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(8,10,1,1,1,1,1,1,1)")
            ' modID 9 to 28 get zeros, so this profile has neither the Project Manager masters nor
            ' any Organization or Admin screen.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(9,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(10,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(11,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(12,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(13,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(14,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(15,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(16,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(17,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(18,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(19,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(20,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(21,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(22,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(23,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(24,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(25,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(26,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(27,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(28,10,0,0,0,0,0,0,0)")
            ' modID 29 to 34 are the "My" screens that all three non-admin profiles share.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(29,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(30,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(31,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(32,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(33,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(34,10,1,1,1,1,1,1,1)")
            ' modID 35 to 40 are the Project Manager screens, which get zeros for profile 10.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(35,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(36,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(37,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(38,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(39,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(40,10,0,0,0,0,0,0,0)")
            ' modID 41 and 42 are the Reporting Manager timesheet details and monthview screens.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(41,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(42,10,1,1,1,1,1,1,1)")

            'newly added modules 
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(46,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(47,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(48,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(49,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(50,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(51,10,1,1,1,1,1,1,1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(52,10,1,1,1,1,1,1,1)")

            ' The Admin modules 53 to 58 get zeros, just as they do for profiles 8 and 9.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(53,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(54,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(55,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(56,10,0,0,0,0,0,0,0)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(57,10,0,0,0,0,0,0,0)")
            ' This is the last ProfileRights row. The table now holds 220 rows: 55 modules for
            ' each of profiles 1, 8, 9 and 10.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO ProfileRights(modID,profID,prCanAdd,prCanEdit, prCanDelete,prCanView,prCanPrint,prCanCancel,prCanExport) VALUES(58,10,0,0,0,0,0,0,0)")


            ' These inserts give SystemSettingsParent sspID 1 to 5 in the order written. "DMS"
            ' gets 1 and "Backup" gets 5.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsParent(sspName) VALUES('DMS')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsParent(sspName) VALUES('Attachment')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsParent(sspName) VALUES('Attachment(S)')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsParent(sspName) VALUES('Link')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsParent(sspName) VALUES('Backup')")

            ' The first child row points at sspID 1 and sets sscYesNo1 to 1 and sscYesNo2 and
            ' sscYesNo3 to 0. Every other column is left NULL.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsChild(sspID,sscYesNo1,sscYesNo2,sscYesNo3) VALUES(1,1,0,0)")
            ' This row and the following ones set only sspID, so all of their text, number, date
            ' and yes/no columns start as NULL.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsChild(sspID) VALUES(2)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsChild(sspID) VALUES(3)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsChild(sspID) VALUES(4)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsChild(sspID) VALUES(5)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO SystemSettingsChild(sspID) VALUES(6)")

            ' The sysChild rows are auto-numbered in the order written. The three time slots under
            ' syspID 1 get syscID 1 to 3.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysChild(syspID,syscName,syscIsActive) VALUES(1,'15 Mins',1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysChild(syspID,syscName,syscIsActive) VALUES(1,'30 Mins',1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysChild(syspID,syscName,syscIsActive) VALUES(1,'60 Mins',1)")
            ' Under syspID 2, "Submitted", "Rejected" and "Approved" get syscID 4, 5 and 6.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysChild(syspID,syscName,syscIsActive) VALUES(2,'Submitted',1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysChild(syspID,syscName,syscIsActive) VALUES(2,'Rejected',1)")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysChild(syspID,syscName,syscIsActive) VALUES(2,'Approved',1)")
            ' "Half Day" under syspID 3 gets syscID 7.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysChild(syspID,syscName,syscIsActive) VALUES(3,'Half Day',1)")

            ' sysParent rows get syspID 1, 2 and 3 in this order, matching the parent numbers the
            ' child rows above already use.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysParent(syspName) VALUES('TimeSlot')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysParent(syspName) VALUES('Status')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO sysParent(syspName) VALUES('Leave')")


            ' usrParent gets usrpID 1 to 5 in the order written, from "Work Type" through "OT
            ' Reason". No usrChild rows are inserted for them.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO usrParent(usrpName) VALUES('Work Type')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO usrParent(usrpName) VALUES('Leaving Reason')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO usrParent(usrpName) VALUES('Designation')")
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO usrParent(usrpName) VALUES('Expense Type')")
            ' This is the last statement of the script. After it returns, control goes back to
            ' btnCreateDatabase_Click for the INI writes and the commit.
            OTrans.UpdateStatement_SQL_Temp("INSERT INTO usrParent(usrpName) VALUES('OT Reason')")

        Catch ex As Exception
            ' The caught exception is passed straight on. The caller shows its message and calls
            ' RollbackTransaction.
            Throw ex
        End Try


    End Sub


End Class
