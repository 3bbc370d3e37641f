' Loads the database connection string from ConnectionString.Txt next to the executable, or builds
' one through the OLE DB data-link dialog and saves it, and derives a variant of it that points at
' the Master catalog. Nearly every helper then opens its own OleDbConnection from the module-level
' ConString, runs one or a few commands and closes it, so OpenConnection or SetConnectionString
' must have filled ConString before any helper is called. Settings are stored as key/value rows
' keyed by user or by setup name, and SetEnvironment also refreshes the matching in-memory G__
' globals. The other helpers answer lookups on books, periodicals, members and per-user
' permissions, and compute late fines from tiered rates stored per member type.
Imports System.Data.OleDb
Imports System.Drawing
Imports BriraTo.CommonLibrary


Module DatabaseLibrary
    ''' <summary>
    ''' Snapshot of the current user's rights on one service, each right held as a Y/N string. The
    ''' constructor fills it once and nothing refreshes it afterwards, so a caller needs a new
    ''' instance to see changed rights.
    ''' </summary>
    Public Class PermissionOnCCC
        ' Define member variable of the class
        Public AddNew As String = "Y"
        ''' <summary>
        ''' Every flag starts as Y, and an ADMIN user keeps these defaults because the constructor
        ''' skips the database for that user.
        ''' </summary>
        Public Modify As String = "Y"
        Public Delete As String = "Y"
        Public Display As String = "Y"
        Public Print As String = "Y"
        Public PrintDuplicate As String = "Y"

        ' The CONSTRUCTOR
        ' ***************
        Public Sub New(ByVal ServiceNo As Int16)

            ' Only a user whose trimmed ID is not ADMIN is looked up. For ADMIN this connection is
            ' never opened and every flag stays Y.
            Dim DBCon As Object = New OleDbConnection
            Dim DBCmd As OleDbCommand
            Dim DBDRd As OleDbDataReader

            ' Check Admin
            If Trim(G__CURRENT_UID) <> "ADMIN" Then
                DBCon.ConnectionString = ConString
                DBCon.Open()

                ' Check the permission on given service
                DBCmd = New OleDbCommand("Select AddNew,Mod,Del,Disp,Prn,PrnDupt From P_ServiceAuthentication Where ServiceNo=" & ServiceNo & " And U_ID=? ", DBCon)
                ' OleDb binds ? markers by position, so this single parameter fills the U_ID
                ' marker whatever its name. The service number is written straight into the SQL
                ' text.
                DBCmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(G__CURRENT_UID)))
                DBDRd = DBCmd.ExecuteReader

                ' Only the first matching row is read. Values are trimmed so that padding does not
                ' affect later comparisons with Y or N. A NULL column would make GetString throw.
                If DBDRd.Read = True Then
                    AddNew = Trim(DBDRd.GetString(0))
                    Modify = Trim(DBDRd.GetString(1))
                    Delete = Trim(DBDRd.GetString(2))
                    Display = Trim(DBDRd.GetString(3))
                    Print = Trim(DBDRd.GetString(4))
                    PrintDuplicate = Trim(DBDRd.GetString(5))
                Else
                    ' A non-admin user with no row for this service is denied everything, the
                    ' opposite of the field defaults.
                    AddNew = "N"
                    Modify = "N"
                    Delete = "N"
                    Display = "N"
                    Print = "N"
                    PrintDuplicate = "N"
                End If

                DBCmd = Nothing : DBDRd = Nothing : DBCon.Close()
            End If
        End Sub
    End Class

    Public G__DATABASENAME As String
    ''' <summary>
    ''' Shared connection that OpenConnection opens and leaves open. G__CONNECTIONtmp is given the
    ''' same connection string there but is not opened in this module. Both are declared As Object,
    ''' so their members are bound late.
    ''' </summary>
    Public G__CONNECTION As Object = New OleDbConnection
    Public G__CONNECTIONtmp As Object = New OleDbConnection
    ''' <summary>
    ''' ConString feeds every helper here. ConStringOfficeSys is filled only by
    ''' SetConnectionStringForOfficeSys, and MasterDatabaseConString only by OpenConnection.
    ''' </summary>
    Public ConString, ConStringOfficeSys, MasterDatabaseConString As String

    ''' <summary>
    ''' Start-up entry point. It fixes the database name to AutoLib and the date environment code to
    ''' 2, which PrintCurrentTransaction later passes to MakeDateConstForDisp. It then loads the
    ''' connection string, prompting for a new one when the file cannot be read, opens the shared
    ''' connection and derives the Master string. It returns False if any step inside the Try
    ''' throws.
    ''' </summary>
    Public Function OpenConnection() As Boolean
        G__DATABASENAME = "AutoLib"
        G__DATABASE_ENV = 2
        SetConnectionString()
        Try
            ' The file is read again here, and only this second result decides whether the
            ' data-link dialog is shown. A failed dialog leaves ConString as it was, and the Open
            ' below then decides the result.
            If Not SetConnectionString() Then ReSetConnectionString()

            G__CONNECTION.ConnectionString = ConString
            G__CONNECTIONtmp.ConnectionString = ConString
            G__CONNECTION.Open()
            MakeConnectionStringForMasterDatabase(ConString)
            OpenConnection = True
        Catch ex As Exception
            ' Close on a connection that never opened does not throw, so this catch works
            ' whichever step failed.
            G__CONNECTION.Close()
            OpenConnection = False
        End Try
    End Function

    ''' <summary>
    ''' Reads the saved connection string from ConnectionString.Txt in the executable's folder. VB
    ''' Input reads one delimited field, which is the line that ReSetConnectionString writes with
    ''' PrintLine. When the file is missing or unreadable it shows a message, returns False and
    ''' leaves ConString unchanged.
    ''' </summary>
    Public Function SetConnectionString() As Boolean
        Dim FNo As Short, CStrText As String = ""
        SetConnectionString = False
        Try
            FNo = FreeFile()
            FileOpen(FNo, My.Application.Info.DirectoryPath & "\ConnectionString.Txt", OpenMode.Input)
            Input(FNo, CStrText)
            FileClose(FNo)
            ConString = CStrText
            SetConnectionString = True
        Catch ex As Exception
            ' FNo stays 0 only when FreeFile itself failed, so any file number that was handed out
            ' is closed before the message.
            If FNo > 0 Then FileClose(FNo)
            MsgBox("Geting Database Connection Error...", MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Same read as SetConnectionString, but from ConnectionStringOfficeSys.Txt into
    ''' ConStringOfficeSys. On failure the message names the full path it looked for.
    ''' </summary>
    Public Function SetConnectionStringForOfficeSys() As Boolean
        Dim FNo As Short, CStrText As String = ""
        SetConnectionStringForOfficeSys = False
        Try
            FNo = FreeFile()
            FileOpen(FNo, My.Application.Info.DirectoryPath & "\ConnectionStringOfficeSys.Txt", OpenMode.Input)
            Input(FNo, CStrText)
            FileClose(FNo)
            ConStringOfficeSys = CStrText
            SetConnectionStringForOfficeSys = True
        Catch ex As Exception
            MsgBox("File " & My.Application.Info.DirectoryPath & "\ConnectionStringOfficeSys.Txt Not Found", MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Shows the OLE DB data-link dialog and tests the chosen string by opening an OleDbConnection
    ''' with it. Only after a successful open does it overwrite ConnectionString.Txt and then
    ''' ConString. The ADO connection returned by the dialog serves only to carry its
    ''' ConnectionString. Any failure shows a message and returns False, with ConString unchanged.
    ''' </summary>
    Public Function ReSetConnectionString() As Boolean
        Dim DLink As New MSDASC.DataLinks
        Dim Con As New OleDbConnection, ADOCon As New ADODB.Connection
        Dim FNo As Short
        ReSetConnectionString = False
        Try
            ADOCon = DLink.PromptNew()
            Con.ConnectionString = ADOCon.ConnectionString
            Con.Open()
            If Con.State = ConnectionState.Open Then
                MsgBox("Connection Successful.", MsgBoxStyle.Information)
                Dim Cnstr As String
                ' The string that gets saved is taken from the connection that just opened, not
                ' from the dialog object.
                Cnstr = Con.ConnectionString
                FNo = FreeFile()
                ' OpenMode.Output replaces the whole file, and PrintLine writes the string as one
                ' line for SetConnectionString to read back.
                FileOpen(FNo, My.Application.Info.DirectoryPath & "\ConnectionString.Txt", OpenMode.Output)
                PrintLine(FNo, Cnstr)
                FileClose(FNo)
                ConString = Cnstr
                ReSetConnectionString = True
            End If
        Catch ex As Exception
            MsgBox("Connection Error...", MsgBoxStyle.Critical)
        Finally
            ' Runs on every path and closes the test connection. The program later opens its own
            ' connections from ConString.
            Con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Swaps the catalog for Master by keeping everything up to and including Catalog= and
    ''' everything after ;Data Source=. Example: for A=1;Initial Catalog=AutoLib;Data Source=SRV,
    ''' Catalog= is found at 13 and the first 20 characters are kept. ;Data Source= is found at 28,
    ''' so the last 43-28=15 characters, Data Source=SRV, are kept. The result is A=1;Initial
    ''' Catalog=Master;Data Source=SRV. Any text between the catalog and ;Data Source= is dropped,
    ''' and the catalog must come first in the string.
    ''' </summary>
    Private Sub MakeConnectionStringForMasterDatabase(ByVal cString As String)
        Dim p As String = "", f As String = ""
        Dim I As Integer
        I = InStr(1, cString, "Catalog=")
        p = Left(cString, I + 7)
        I = InStr(1, cString, ";Data Source=")
        f = Right(cString, Len(cString) - I)
        MasterDatabaseConString = p & "Master" & ";" & f
    End Sub

    ''' <summary>
    ''' True only when the Allowed value for this user and service converts to a Byte equal to 1. A
    ''' missing row gives Nothing, which converts to 0 and yields False. A value that cannot convert
    ''' to Byte throws inside the Try and also yields False. The connection is opened before the
    ''' Try, so a failed open is not caught here.
    ''' </summary>
    Public Function CheckAuthentication(ByVal ServiceNo As Int16, ByVal UserID As String) As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select Allowed From P_ServiceAuthentication Where U_ID=? And ServiceNo=" & ServiceNo & " ", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(UserID)))
        Try
            Dim s As Byte
            s = DBCmd.ExecuteScalar
            If s = 1 Then
                CheckAuthentication = True
            Else
                CheckAuthentication = False
            End If
        Catch ex As Exception
            CheckAuthentication = False
        End Try
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Table and field names go into the SQL text as given, and only the value is a parameter. The
    ''' first returned value is trimmed and compared with the trimmed input, so a stored value
    ''' padded with spaces still matches.
    ''' </summary>
    Public Function IsExistStrValue(ByVal TableName As String, ByVal FieldName As String, ByVal Value As String) As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select " & FieldName & " From " & TableName & " Where " & FieldName & "=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@Value", Trim(Value)))
        If Trim(DBCmd.ExecuteScalar) = Trim(Value) Then
            IsExistStrValue = True
        Else
            IsExistStrValue = False
        End If

        DBCmd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Integer version of IsExistStrValue. The value is written into the SQL text, and the returned
    ''' Object is compared with Value through late binding.
    ''' </summary>
    Public Function IsExistIntValue(ByVal TableName As String, ByVal FieldName As String, ByVal Value As Integer) As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select " & FieldName & " From " & TableName & " Where " & FieldName & "=" & Value & " ", DBCon)
        If DBCmd.ExecuteScalar = Value Then
            IsExistIntValue = True
        Else
            IsExistIntValue = False
        End If

        DBCmd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Condition is raw SQL appended after Where, so callers must quote and escape their own
    ''' values, as SetEnvironment does by doubling single quotes. A single Read decides the answer,
    ''' and no row beyond the first is fetched.
    ''' </summary>
    Public Function IsAnyRecord(ByVal TableName As String, ByVal Condition As String) As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select * From " & TableName & " Where " & Condition & " ", DBCon)
        Dim DBRdr As OleDbDataReader = DBCmd.ExecuteReader
        If DBRdr.Read Then
            IsAnyRecord = True
        Else
            IsAnyRecord = False
        End If

        DBCmd = Nothing : DBRdr = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Reads one setting row keyed by FieldDetail and U_ID. The default U_ID ** selects the shared,
    ''' user-independent rows, which SetEnvironment writes with the same default. A missing row
    ''' makes ExecuteScalar return Nothing, which Trim turns into an empty string. Values that
    ''' SetEnvironment stored encrypted come back still encrypted, so callers must pass them through
    ''' Decrypt_v1.
    ''' </summary>
    Public Function GetEnvironment(ByVal FieldName As String, Optional ByVal U_ID As String = "**") As String
        Dim DBCon As Object = New OleDbConnection, GE As String
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select FieldValue From P_EnvironmentSetup Where FieldDetail=? And U_ID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
        ' Parameters are added in the same order as the ? markers, because OleDb ignores their
        ' names.
        DBCmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(U_ID)))
        GE = Trim(DBCmd.ExecuteScalar)

        DBCmd = Nothing
        GetEnvironment = GE
        DBCon.close()
    End Function

    ''' <summary>
    ''' Inserts or updates one setting and mirrors it into a global. It first checks for an existing
    ''' row through IsAnyRecord, which uses its own connection outside the transaction. It then runs
    ''' a single Insert or Update in a transaction, and only after the commit copies known keys into
    ''' the G__ globals and the menu's date label. It returns 1 on success. On failure it shows the
    ''' error, rolls back, returns 0 and leaves the globals untouched.
    ''' </summary>
    Public Function SetEnvironment(ByVal FieldName As String, ByVal FieldValue As String, Optional ByVal U_ID As String = "**", Optional ByVal AdditionalInfo As String = "") As Byte
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBTrans As OleDbTransaction
        Dim DBCmd As OleDbCommand
        ' The existence check embeds U_ID and FieldName in the condition text with single quotes
        ' doubled, so ab'c becomes ab''c and still matches. The insert and update below use
        ' parameters instead.
        Dim EnvExist As Boolean

        ' Check the record exist or not
        If IsAnyRecord("P_EnvironmentSetup", "U_ID='" & Replace(Trim(U_ID), "'", "''") & "' And FieldDetail='" & Replace(Trim(FieldName), "'", "''") & "' ") = True Then
            EnvExist = True
        Else
            EnvExist = False
        End If

        ' Transaction Obj
        DBTrans = DBCon.BeginTransaction

        ' Three keys are stored encrypted through Encrypt_v1. Each test compares FieldName as
        ' passed, before any trimming, and Trim only receives the True/False result, so the key
        ' must match exactly with no surrounding spaces. FieldValue itself is replaced, so every
        ' later step sees the encrypted text.
        If Trim(FieldName = "Admin_Lock_Date") Then
            FieldValue = Encrypt_v1(FieldValue)
        ElseIf Trim(FieldName = "Cur_Session") Then
            FieldValue = Encrypt_v1(FieldValue)
        ElseIf Trim(FieldName = "Trans_LT") Then
            FieldValue = Encrypt_v1(FieldValue)
        End If

        Try
            If EnvExist = False Then
                ' Insert path, taken when no row exists. The parameter order FieldValue, U_ID,
                ' FieldDetail matches the column list, while the Update below orders them to match
                ' its Set and Where markers.
                DBCmd = New OleDbCommand("Insert Into P_EnvironmentSetup(FieldValue,U_ID,FieldDetail) Values(?,?,?)", DBCon)
                DBCmd.Parameters.Add(New OleDbParameter("@FieldValue", Trim(FieldValue)))
                DBCmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(U_ID)))
                DBCmd.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
            Else
                DBCmd = New OleDbCommand("Update P_EnvironmentSetup Set FieldValue=? Where U_ID=? And FieldDetail=?", DBCon)
                DBCmd.Parameters.Add(New OleDbParameter("@FieldValue", Trim(FieldValue)))
                DBCmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(U_ID)))
                DBCmd.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
            End If

            ' The command must be enlisted in the transaction begun on this connection, or OleDb
            ' refuses to execute it.
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()
            DBTrans.Commit()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            ' Rollback undoes the single insert or update. The connection is closed here because
            ' Exit Function skips the close at the end.
            DBTrans.Rollback()
            SetEnvironment = 0
            DBCon.close()
            Exit Function
        End Try

        ' After the commit, known keys are copied into globals that the rest of the program reads,
        ' so the change takes effect without reloading. The same exact-match rule as above applies
        ' to each key.
        If Trim(FieldName = "Cur_Date") Then
            ' CDate parses the text as a date, so a Cur_Date value that is not a date throws here,
            ' after the row has already been committed. The menu label shows the date as
            ' dd-MMM-yyyy.
            G__CUR_DATE = CDate(FieldValue)
            frmMenu.lblDate.Text = "Today is:[" & Format(G__CUR_DATE, "dd-MMM-yyyy") & "]"
        ElseIf Trim(FieldName = "Admin_Lock_Date") Then
            ' FieldValue was encrypted above, so it is decrypted back before CDate converts it.
            G__ADMIN_LOCK_DATE = CDate(Decrypt_v1(FieldValue))
        ElseIf Trim(FieldName = "ShowPrintPrev") Then
            G__SHOWPRINTPREVIEW = Trim(FieldValue)
        ElseIf Trim(FieldName = "ShowCoverPage") Then
            G__SHOWCOVERPAGE = Trim(FieldValue)
        ElseIf Trim(FieldName = "Cur_Date_Policy") Then
            G__CUR_DATE_POLICY = Trim(FieldValue)
        ElseIf Trim(FieldName = "VoucherDtPolicy") Then
            G__VOUCHER_DATE_POLICY = Trim(FieldValue)
        ElseIf Trim(FieldName = "VoucherNoPolicy") Then
            G__VOUCHER_NUMBER_POLICY = Trim(FieldValue)
        ElseIf Trim(FieldName = "DefaultMemberType") Then
            G__tmpMemberType = Trim(FieldValue)
        End If

        SetEnvironment = 1
        DBCon.close()
    End Function

    ''' <summary>
    ''' Looks up U_Name for a user ID. A missing row leaves the result as Nothing. A conversion
    ''' error, such as a NULL name that cannot become a String, is caught and gives an empty string.
    ''' </summary>
    Public Function GetUserNameToCode(ByVal strUserCode As String) As String
        Dim DBCon As Object = New OleDbConnection, DBCmd As OleDbCommand, UN As String
        DBCon.ConnectionString = ConString
        DBCon.open()

        DBCmd = New OleDbCommand("Select U_Name From P_User Where U_ID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(strUserCode)))
        Try
            UN = DBCmd.ExecuteScalar
            GetUserNameToCode = UN
        Catch ex As Exception
            GetUserNameToCode = ""
        End Try
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Empties thirteen data tables in one transaction, so either all are cleared or the first
    ''' failed delete rolls back every earlier one. User, permission, environment and print-setup
    ''' tables are not in the list, and neither is P_WriteoffBooks, so those rows survive.
    ''' </summary>
    Public Sub ClearDatabase()
        Dim DBCon As Object = New OleDbConnection, DBCmd As OleDbCommand
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBTrans As OleDbTransaction

        ' Transaction Obj
        DBTrans = DBCon.BeginTransaction

        Try
            ' Delete L_ACCESSIONREGISTER
            DBCmd = New OleDbCommand("Delete From L_AccessionRegister", DBCon)
            ' Every delete is enlisted in the same transaction, because a command without it would
            ' be refused while the transaction is open.
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete BOOKSIMAGE
            DBCmd = New OleDbCommand("Delete From L_BooksImage", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()


            ' Delete L_FineSubmission
            DBCmd = New OleDbCommand("Delete From L_FineSubmission", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_IssueReturnRegister
            DBCmd = New OleDbCommand("Delete From L_IssueReturnRegister", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_JournalFile
            DBCmd = New OleDbCommand("Delete From L_JournalFile", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_JournalIssueReturn
            DBCmd = New OleDbCommand("Delete From L_JournalIssueReturn", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_MagazineFile
            DBCmd = New OleDbCommand("Delete From L_MagazineFile", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_MagazineIssueReturn
            DBCmd = New OleDbCommand("Delete From L_MagazineIssueReturn", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_Members
            DBCmd = New OleDbCommand("Delete From L_Members", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_MemberType
            DBCmd = New OleDbCommand("Delete From L_MemberType", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_NewspaperFile
            DBCmd = New OleDbCommand("Delete From L_NewspaperFile", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete L_NewspaperIssueReturn
            DBCmd = New OleDbCommand("Delete From L_NewspaperIssueReturn", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' Delete P_Photograph
            DBCmd = New OleDbCommand("Delete From P_Photograph", DBCon)
            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()

            ' The commit happens only after all thirteen deletes have succeeded.
            DBTrans.Commit()
            MsgBox("Make Database Empty Successfuly.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message())
            MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
            ' The error is shown before the rollback, and as a Sub it gives the caller no result
            ' to tell success from failure.
            DBTrans.Rollback()
        End Try
        DBCon.Close()
    End Sub

    ''' <summary>
    ''' Builds a timestamp from the program's working date G__CUR_DATE and the database server's
    ''' clock time. Example: a working date on day 12 and a server time of 14:05:30.250 give day 12
    ''' at 14:05:30.250, even when the server's own date differs. It costs one round trip through
    ''' GetServerDateTime.
    ''' </summary>
    Public Function GetCurrentTimeStamp() As Date
        Dim DTS As Date
        Dim SVRTS As Date
        DTS = GetServerDateTime()
        SVRTS = New Date(G__CUR_DATE.Year, G__CUR_DATE.Month, G__CUR_DATE.Day, DTS.Hour, DTS.Minute, DTS.Second, DTS.Millisecond)
        GetCurrentTimeStamp = SVRTS
    End Function

    ''' <summary>
    ''' Counts the issues and returns handled today by the current user for books, magazines and
    ''' newspapers, using six Count queries on one connection, and writes the counts into the menu's
    ''' text boxes. Today means G__CUR_DATE, turned into a literal by MakeDateConstForDisp with the
    ''' environment code that OpenConnection set. Return counts include only rows with IsReturned Y,
    ''' and journals are not counted.
    ''' </summary>
    Public Sub PrintCurrentTransaction()
        Dim DBCon As Object = New OleDbConnection, DBCmd As OleDbCommand, DBDRd As OleDbDataReader
        Dim IssuedBook, IssuedMagazines, IssuedNewspaper, ReturnedBooks, ReturnedMagazines, ReturnedNewspaper As Long

        ' Open Connection
        DBCon.ConnectionString = ConString
        DBCon.Open()

        'For Books
        DBCmd = New OleDbCommand("Select Count(*) From L_IssueReturnRegister Where IssuedByUser=? And IssuedDate =" & MakeDateConstForDisp(G__CUR_DATE, G__DATABASE_ENV) & "  ", DBCon)
        ' The date is part of the SQL text, while the user ID is the only ? parameter.
        DBCmd.Parameters.Add(New OleDbParameter("@IssuedByUser", Trim(G__CURRENT_UID)))
        DBDRd = DBCmd.ExecuteReader
        If DBDRd.Read = True Then
            ' Count(*) always yields one row. GetInt32 expects the count as a 32-bit integer,
            ' which is then widened into the Long.
            If DBDRd.IsDBNull(0) Then IssuedBook = 0 Else IssuedBook = DBDRd.GetInt32(0)
        End If

        ' Each reader is closed before the next command runs, since the connection serves one open
        ' reader at a time.
        DBDRd.Close() : DBCmd = Nothing : DBDRd = Nothing

        DBCmd = New OleDbCommand("Select Count(*) From L_IssueReturnRegister Where ReturnedToUser=? And IsReturned='Y' And ReturnedDate =" & MakeDateConstForDisp(G__CUR_DATE, G__DATABASE_ENV) & "  ", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@ReturnedToUser", Trim(G__CURRENT_UID)))
        DBDRd = DBCmd.ExecuteReader
        If DBDRd.Read = True Then
            If DBDRd.IsDBNull(0) Then ReturnedBooks = 0 Else ReturnedBooks = DBDRd.GetInt32(0)
        End If

        DBDRd.Close() : DBCmd = Nothing : DBDRd = Nothing

        'For Magazines
        DBCmd = New OleDbCommand("Select Count(*) From L_MagazineIssueReturn Where IssuedByUser=? And IssuedDate =" & MakeDateConstForDisp(G__CUR_DATE, G__DATABASE_ENV) & "  ", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@IssuedByUser", Trim(G__CURRENT_UID)))
        DBDRd = DBCmd.ExecuteReader
        If DBDRd.Read = True Then
            If DBDRd.IsDBNull(0) Then IssuedMagazines = 0 Else IssuedMagazines = DBDRd.GetInt32(0)
        End If

        DBDRd.Close() : DBCmd = Nothing : DBDRd = Nothing

        DBCmd = New OleDbCommand("Select Count(*) From L_MagazineIssueReturn Where ReturnedToUser=? And IsReturned='Y' And ReturnedDate =" & MakeDateConstForDisp(G__CUR_DATE, G__DATABASE_ENV) & "  ", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@ReturnedToUser", Trim(G__CURRENT_UID)))
        DBDRd = DBCmd.ExecuteReader
        If DBDRd.Read = True Then
            If DBDRd.IsDBNull(0) Then ReturnedMagazines = 0 Else ReturnedMagazines = DBDRd.GetInt32(0)
        End If

        DBDRd.Close() : DBCmd = Nothing : DBDRd = Nothing

        'For Newspapers
        DBCmd = New OleDbCommand("Select Count(*) From L_NewspaperIssueReturn Where IssuedByUser=? And IssuedDate =" & MakeDateConstForDisp(G__CUR_DATE, G__DATABASE_ENV) & "  ", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@IssuedByUser", Trim(G__CURRENT_UID)))
        DBDRd = DBCmd.ExecuteReader
        If DBDRd.Read = True Then
            If DBDRd.IsDBNull(0) Then IssuedNewspaper = 0 Else IssuedNewspaper = DBDRd.GetInt32(0)
        End If

        DBDRd.Close() : DBCmd = Nothing : DBDRd = Nothing

        DBCmd = New OleDbCommand("Select Count(*) From L_NewspaperIssueReturn Where ReturnedToUser=? And IsReturned='Y' And ReturnedDate =" & MakeDateConstForDisp(G__CUR_DATE, G__DATABASE_ENV) & "  ", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@ReturnedToUser", Trim(G__CURRENT_UID)))
        DBDRd = DBCmd.ExecuteReader
        If DBDRd.Read = True Then
            If DBDRd.IsDBNull(0) Then ReturnedNewspaper = 0 Else ReturnedNewspaper = DBDRd.GetInt32(0)
        End If

        DBCmd = Nothing : DBDRd = Nothing

        ' Display in Appropriate Text Box
        frmMenu.txtIssuedBooks.Text = IssuedBook
        ' The Long counts are converted to text implicitly, so a category with no matching rows
        ' shows 0.
        frmMenu.txtReturnedBooks.Text = ReturnedBooks

        frmMenu.txtIssuedMagazines.Text = IssuedMagazines
        frmMenu.txtReturnedMagazines.Text = ReturnedMagazines

        frmMenu.txtIssuedNewspaper.Text = IssuedNewspaper
        frmMenu.txtReturnedNewspaper.Text = ReturnedNewspaper

        DBCon.close()
    End Sub

    ''' <summary>
    ''' Asks the database for its current date and time through GetDate(), selecting from P_Duel.
    ''' ExecuteScalar takes the first row, so a one-row table gives exactly one value. This is the
    ''' server's clock, not the workstation's.
    ''' </summary>
    Public Function GetServerDateTime() As DateTime
        Dim DBCon As Object = New OleDbConnection, DBCmd As OleDbCommand, DT As Date

        DBCon.ConnectionString = ConString
        DBCon.open()

        DBCmd = New OleDbCommand("Select GetDate() From P_Duel", DBCon)
        DT = DBCmd.ExecuteScalar
        GetServerDateTime = DT
        DBCon.Close()
    End Function

#Region "GET BOOKS DETAILS FOR ISSUE-RETURN & WRITE-OFF"

    ''' <summary>
    ''' Fills the three ByRef outputs from the accession register, and an unknown accession number
    ''' sets all three to empty strings. A NULL in any of the three columns makes GetString throw,
    ''' so this expects all three to be filled.
    ''' </summary>
    Public Sub GetBooksDetails(ByVal AccessionNo As Long, Optional ByRef Title As String = "", Optional ByRef Author As String = "", Optional ByRef Publisher As String = "")
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select Title,Author,Publisher From L_AccessionRegister Where AccessionNo=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@AccessionNo", AccessionNo))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader

        If DBDRd.Read Then
            Title = DBDRd.GetString(0)
            Author = DBDRd.GetString(1)
            Publisher = DBDRd.GetString(2)
        Else
            Title = "" : Author = "" : Publisher = ""
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Sub

    ''' <summary>
    ''' A book counts as issued while a register row for it has IsReturned N, and the first such row
    ''' supplies the member and loan details. The typed getters need MemberID stored as a 64-bit
    ''' integer and ForDays as a 16-bit integer, because the reader does not convert types. When the
    ''' function returns False, the ByRef outputs keep whatever the caller passed in.
    ''' </summary>
    Public Function IsBookIssued(ByVal AccessionNo As Long, Optional ByRef MemberType As String = "", Optional ByRef MemberID As Long = 0, Optional ByRef IssuedDate As Date = Nothing, Optional ByRef ForDays As Integer = 0) As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select MemberType,MemberID,IssuedDate,ForDays From L_IssueReturnRegister Where AccessionNo=" & AccessionNo & " And IsReturned='N'", DBCon)
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then
            MemberType = DBDRd.GetString(0)
            MemberID = DBDRd.GetInt64(1)
            IssuedDate = DBDRd.GetDateTime(2)
            ForDays = DBDRd.GetInt16(3)
            IsBookIssued = True
        Else
            IsBookIssued = False
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Any row in P_WriteoffBooks for the number marks the book as written off, and that row's
    ''' narration is returned. When there is no row, OutNarration is left as passed.
    ''' </summary>
    Public Function IsBookWriteoff(ByVal AccessionNo As Long, Optional ByRef OutNarration As String = "") As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select Narration From P_WriteoffBooks Where AccessionNo=" & AccessionNo & "", DBCon)
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then
            OutNarration = DBDRd.GetString(0)
            IsBookWriteoff = True
        Else
            IsBookWriteoff = False
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function


    ''' <summary>
    ''' Combines the two checks into display text. Write-off is tested last and overwrites the
    ''' issued text, so a book that is both shows Write-off, and one that is neither shows
    ''' Available. Example: a book issued to member 42 of type T gives Issued to : [T] followed by
    ''' the name and (42).
    ''' </summary>
    Public Function getBookStatus(ByVal AccessionNo As Long) As String
        Dim MType As String = "", MID As Long
        Dim outStr As String = "", outNarr As String = ""
        If IsBookIssued(AccessionNo, MType, MID) = True Then
            ' The member name costs one more query through GetMemberNameToID.
            outStr = "Issued to : [" & Trim(MType) & "] " & Trim(GetMemberNameToID(MType, MID)) & " (" & MID & ")"
        End If

        If IsBookWriteoff(AccessionNo, outNarr) = True Then
            outStr = "Write-off"
        End If

        If Trim(outStr) = "" Then outStr = "Available"

        Return outStr
    End Function

    ''' <summary>
    ''' A magazine copy is identified by title, publish date and copy number together, and an open
    ''' loan is a row with IsReturned N. The outputs and the column-type rules are the same as in
    ''' IsBookIssued.
    ''' </summary>
    Public Function IsMagazineIssued(ByVal Title As String, ByVal PublishDate As Date, ByVal SameCopyID As Integer, Optional ByRef MemberType As String = "", Optional ByRef MemberID As Long = 0, Optional ByRef IssuedDate As Date = Nothing, Optional ByRef ForDays As Integer = 0) As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select MemberType,MemberID,IssuedDate,ForDays From L_MagazineIssueReturn Where Title=? And PublishDate=? And SameCopyID=? And IsReturned='N'", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@Title", Trim(Title)))
        DBCmd.Parameters.Add(New OleDbParameter("@PublishDate", PublishDate))
        ' Integer.Parse receives SameCopyID converted to text, so the bound value is the same
        ' number.
        DBCmd.Parameters.Add(New OleDbParameter("@SameCopyID", Integer.Parse(SameCopyID)))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then
            MemberType = DBDRd.GetString(0)
            MemberID = DBDRd.GetInt64(1)
            IssuedDate = DBDRd.GetDateTime(2)
            ForDays = DBDRd.GetInt16(3)
            IsMagazineIssued = True
        Else
            IsMagazineIssued = False
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Same lookup as IsMagazineIssued, run against L_JournalIssueReturn.
    ''' </summary>
    Public Function IsJournalIssued(ByVal Title As String, ByVal PublishDate As Date, ByVal SameCopyID As Integer, Optional ByRef MemberType As String = "", Optional ByRef MemberID As Long = 0, Optional ByRef IssuedDate As Date = Nothing, Optional ByRef ForDays As Integer = 0) As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select MemberType,MemberID,IssuedDate,ForDays From L_JournalIssueReturn Where Title=? And PublishDate=? And SameCopyID=? And IsReturned='N'", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@Title", Trim(Title)))
        DBCmd.Parameters.Add(New OleDbParameter("@PublishDate", PublishDate))
        DBCmd.Parameters.Add(New OleDbParameter("@SameCopyID", Integer.Parse(SameCopyID)))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then
            MemberType = DBDRd.GetString(0)
            MemberID = DBDRd.GetInt64(1)
            IssuedDate = DBDRd.GetDateTime(2)
            ForDays = DBDRd.GetInt16(3)
            IsJournalIssued = True
        Else
            IsJournalIssued = False
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Same lookup, except that newspapers are keyed by NewspaperName, which the Title argument
    ''' supplies.
    ''' </summary>
    Public Function IsNewspaperIssued(ByVal Title As String, ByVal PublishDate As Date, ByVal SameCopyID As Integer, Optional ByRef MemberType As String = "", Optional ByRef MemberID As Long = 0, Optional ByRef IssuedDate As Date = Nothing, Optional ByRef ForDays As Integer = 0) As Boolean
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select MemberType,MemberID,IssuedDate,ForDays From L_NewspaperIssueReturn Where NewspaperName=? And PublishDate=? And SameCopyID=? And IsReturned='N'", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@NewspaperName", Trim(Title)))
        DBCmd.Parameters.Add(New OleDbParameter("@PublishDate", PublishDate))
        DBCmd.Parameters.Add(New OleDbParameter("@SameCopyID", Integer.Parse(SameCopyID)))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then
            MemberType = DBDRd.GetString(0)
            MemberID = DBDRd.GetInt64(1)
            IssuedDate = DBDRd.GetDateTime(2)
            ForDays = DBDRd.GetInt16(3)
            IsNewspaperIssued = True
        Else
            IsNewspaperIssued = False
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function
#End Region

#Region "Function for Calculating a Date Span"

    ''' <summary>
    ''' Computes a late fine from the three tiers stored for the member type: days up to TillDays1
    ''' at Rupees1, days up to TillDays2 at Rupees2, and days beyond that at Rupees3. Each tier is
    ''' charged per day when its flag is Y, or as one flat amount otherwise. Example: TillDays1 7,
    ''' TillDays2 15, Rupees1 1 per day, Rupees2 2 per day, Rupees3 5 flat and 20 late days. The top
    ''' tier adds 5 and clips i to 15, the middle adds 2×8=16 and clips i to 7, and the bottom adds
    ''' 1×7=7, for a total of 28.
    ''' </summary>
    Public Function CalculateFine(ByVal MemberType As String, ByVal LateDays As Integer) As Double
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select IsFineCharged,Rupees1,TillDays1,IsChargePerDay1,Rupees2,TillDays2,IsChargePerDay2,Rupees3,IsChargePerDay3 From L_MemberType Where MemberType=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        Dim FineAmount As Double = 0
        Dim i As Integer
        i = LateDays

        If DBDRd.Read Then
            ' Check weather Fine Charge or not
            If Trim(DBDRd.GetString(0)) = "Y" And LateDays > 0 Then
                ' Only reached when fines apply and LateDays is positive. An unknown member type,
                ' IsFineCharged not Y, or zero or negative days all give 0.
                Dim R1, R2, r3 As Double
                Dim T1, t2 As Integer
                Dim p1, p2, p3 As String

                R1 = DBDRd.GetDouble(1)
                ' These typed reads need the Rupees columns stored as doubles and the TillDays
                ' columns as 16-bit integers. Rupees3 has no TillDays limit because it covers all
                ' remaining days.
                T1 = DBDRd.GetInt16(2)
                p1 = DBDRd.GetString(3)

                R2 = DBDRd.GetDouble(4)
                t2 = DBDRd.GetInt16(5)
                p2 = DBDRd.GetString(6)

                r3 = DBDRd.GetDouble(7)
                p3 = DBDRd.GetString(8)

                ' *************************************************************
                ' Step 1. Count grater range fine amount
                If i > t2 Then
                    ' Check Per Day
                    If Trim(p3) = "Y" Then FineAmount += r3 * (i - t2) Else FineAmount += r3
                    ' Subtracting the excess sets i to t2, leaving only the days the lower tiers
                    ' cover.
                    i -= (i - t2)
                End If
                ' *************************************************************
                ' Step 2. Count middle range fine amount
                If i > T1 Then
                    ' Check Per Day
                    If Trim(p2) = "Y" Then FineAmount += R2 * (i - T1) Else FineAmount += R2
                    ' Likewise sets i to T1, so the bottom tier charges only days 1 through T1.
                    i -= (i - T1)
                End If
                ' *************************************************************
                ' Step 3. Count least range fine amount
                If Trim(p1) = "Y" Then FineAmount += R1 * i Else FineAmount += R1
            Else ' No Fine Charge
                FineAmount = 0
            End If
        Else
            ' A missing member-type row means no fine.
            FineAmount = 0
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()

        CalculateFine = FineAmount
    End Function


    ''' <summary>
    ''' Returns the opening fine balance carried on the member record, or 0 when the member does not
    ''' exist. A NULL FineOpBal makes GetDouble throw.
    ''' </summary>
    Public Function FindFineOpenningBal(ByVal MemberType As String, ByVal MemberID As Long) As Double
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select FineOpBal From L_Members Where MemberType=? And MemberID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        DBCmd.Parameters.Add(New OleDbParameter("@MemberID", MemberID))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader

        If DBDRd.Read Then
            FindFineOpenningBal = DBDRd.GetDouble(0)
        Else
            FindFineOpenningBal = 0
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Adds up LateFine over the member's rows in all four issue registers, each queried in turn on
    ''' one connection.
    ''' </summary>
    Public Function FindTotalFine(ByVal MemberType As String, ByVal MemberID As Long) As Double
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand
        Dim TotalFine As Double = 0

        DBCmd = New OleDbCommand("Select Sum(LateFine) From L_IssueReturnRegister Where MemberType=? And MemberID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        DBCmd.Parameters.Add(New OleDbParameter("@MemberID", MemberID))
        ' Sum over no rows returns NULL, whose ToString is empty, so a register with no rows for
        ' the member adds nothing. When there is a total, the same query runs a second time to
        ' fetch it.
        If Not DBCmd.ExecuteScalar.ToString = "" Then TotalFine += DBCmd.ExecuteScalar

        DBCmd = Nothing
        DBCmd = New OleDbCommand("Select Sum(LateFine) From L_MagazineIssueReturn Where MemberType=? And MemberID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        DBCmd.Parameters.Add(New OleDbParameter("@MemberID", MemberID))
        If Not DBCmd.ExecuteScalar.ToString = "" Then TotalFine += DBCmd.ExecuteScalar

        DBCmd = Nothing
        DBCmd = New OleDbCommand("Select Sum(LateFine) From L_JournalIssueReturn Where MemberType=? And MemberID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        DBCmd.Parameters.Add(New OleDbParameter("@MemberID", MemberID))
        If Not DBCmd.ExecuteScalar.ToString = "" Then TotalFine += DBCmd.ExecuteScalar

        DBCmd = Nothing
        DBCmd = New OleDbCommand("Select Sum(LateFine) From L_NewspaperIssueReturn Where MemberType=? And MemberID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        DBCmd.Parameters.Add(New OleDbParameter("@MemberID", MemberID))
        If Not DBCmd.ExecuteScalar.ToString = "" Then TotalFine += DBCmd.ExecuteScalar

        DBCmd = Nothing

        FindTotalFine = TotalFine
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Sum of the fine payments recorded for the member, or 0 when there are none, using the same
    ''' empty-text check.
    ''' </summary>
    Public Function TotalFineSubmission(ByVal MemberType As String, ByVal MemberID As Long) As Double
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()
        Dim DBCmd As OleDbCommand
        Dim TotalFineSub As Double = 0

        DBCmd = New OleDbCommand("Select Sum(FineAmount) From L_FineSubmission Where MemberType=? And MemberID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        DBCmd.Parameters.Add(New OleDbParameter("@MemberID", MemberID))
        If Not DBCmd.ExecuteScalar.ToString = "" Then TotalFineSub = DBCmd.ExecuteScalar
        DBCmd = Nothing

        TotalFineSubmission = TotalFineSub
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Outstanding fine equals opening balance plus fines charged minus fines paid, each taken from
    ''' its own query and connection. Example: 50 + 30 − 20 = 60. An overpayment gives a negative
    ''' result.
    ''' </summary>
    Public Function TotalDueFine(ByVal MemberType As String, ByVal MemberID As Long) As Double
        Dim OpBal, TotFine, TotFineSub As Double
        OpBal = FindFineOpenningBal(MemberType, MemberID)
        TotFine = FindTotalFine(MemberType, MemberID)
        TotFineSub = TotalFineSubmission(MemberType, MemberID)
        TotalDueFine = OpBal + TotFine - TotFineSub
    End Function

    ''' <summary>
    ''' The due date is IssueDate plus IssuedForDays, and late days are the days from the due date
    ''' to the return, floored at 0. Example: a book issued on day 1 for 14 days is due on day 15. A
    ''' return on day 18 gives 3, while a return on day 15 or earlier gives 0.
    ''' </summary>
    Public Function CalculateLateDays(ByVal IssueDate As Date, ByVal ReturneDate As Date, ByVal IssuedForDays As Integer) As Integer
        Dim LateDays As Integer
        LateDays = DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, IssuedForDays, IssueDate), ReturneDate)
        CalculateLateDays = IIf(LateDays > 0, LateDays, 0)
    End Function

#End Region

    ' END Late Fine Calcu.
    '*********************************************************

    Public Function getMaxNoBooksToIssue(ByVal MemberType As String) As Integer
        ' Loan limit for a member type, read from MaxNoBooks. An unknown type gives 0, and the
        ' column must be a 16-bit integer for GetInt16.
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select MaxNoBooks From L_MemberType Where MemberType=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then
            getMaxNoBooksToIssue = DBDRd.GetInt16(0)
        Else
            getMaxNoBooksToIssue = 0
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    Public Function getMaxNoDaysToIssue(ByVal MemberType As String) As Integer
        ' Same lookup for MaxNoDays, with the same 0 for an unknown type and the same 16-bit
        ' column requirement.
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select MaxNoDays From L_MemberType Where MemberType=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", MemberType))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then
            getMaxNoDaysToIssue = DBDRd.GetInt16(0)
        Else
            getMaxNoDaysToIssue = 0
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ' Get Member Name
    Public Function GetMemberNameToID(ByVal strMemberType As String, ByVal strMemberID As Long) As String
        ' The member ID goes into the SQL text, while the type is a parameter. A missing row gives
        ' Nothing, and a conversion error such as a NULL name is caught and gives an empty string.
        Dim DBCon As Object = New OleDbConnection, DBCmd As OleDbCommand, MN As String
        DBCon.ConnectionString = ConString
        DBCon.open()


        DBCmd = New OleDbCommand("Select MemberName From L_Members Where MemberType=? And MemberID=" & strMemberID & " ", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@MemberType", Trim(strMemberType)))
        Try
            MN = DBCmd.ExecuteScalar
            GetMemberNameToID = MN
        Catch ex As Exception
            GetMemberNameToID = ""
        End Try
        DBCon.Close()

    End Function

    ''' <summary>
    ''' Returns a book's print language code, trimmed, which is the same kind of value that getFont
    ''' and getSymble take. The result is empty when the accession number is unknown.
    ''' </summary>
    Public Function getPrintLang(ByVal AccessionNo As Long) As String
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select PrnLang From L_AccessionRegister Where AccessionNo=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@AccessionNo", AccessionNo))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then getPrintLang = Trim(DBDRd.GetString(0)) Else getPrintLang = ""

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Magazine version, keyed by title, date and copy. The date is bound as dd-MMM-yyyy text
    ''' rather than a Date as in IsMagazineIssued, so the database converts that text when
    ''' comparing.
    ''' </summary>
    Public Function getPrintLangMagazin(ByVal title As String, ByVal PubDate As Date, ByVal CopyNo As Integer) As String
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select PrnLang From L_MagazineFile Where Title=? And PublishDate=? And SameCopyID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@Title", Trim(title)))
        DBCmd.Parameters.Add(New OleDbParameter("@PublishDate", Format(PubDate, "dd-MMM-yyyy")))
        DBCmd.Parameters.Add(New OleDbParameter("@SameCopyID", CopyNo))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then getPrintLangMagazin = Trim(DBDRd.GetString(0)) Else getPrintLangMagazin = ""

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Journal version, with the same key and the same date-as-text binding.
    ''' </summary>
    Public Function getPrintLangJournal(ByVal title As String, ByVal PubDate As Date, ByVal CopyNo As Integer) As String
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select PrnLang From L_JournalFile Where Title=? And PublishDate=? And SameCopyID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@Title", Trim(title)))
        DBCmd.Parameters.Add(New OleDbParameter("@PublishDate", Format(PubDate, "dd-MMM-yyyy")))
        DBCmd.Parameters.Add(New OleDbParameter("@SameCopyID", CopyNo))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then getPrintLangJournal = Trim(DBDRd.GetString(0)) Else getPrintLangJournal = ""

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function


    ''' <summary>
    ''' Newspaper version, keyed by NewspaperName, with the date bound as text as well.
    ''' </summary>
    Public Function getPrintLangNewsPaper(ByVal NewsPaperName As String, ByVal PubDate As Date, ByVal CopyNo As Integer) As String
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select PrnLang From L_NewspaperFile Where NewspaperName=? And PublishDate=? And SameCopyID=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@NewspaperName", Trim(NewsPaperName)))
        DBCmd.Parameters.Add(New OleDbParameter("@PublishDate", Format(PubDate, "dd-MMM-yyyy")))
        DBCmd.Parameters.Add(New OleDbParameter("@SameCopyID", CopyNo))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then getPrintLangNewsPaper = Trim(DBDRd.GetString(0)) Else getPrintLangNewsPaper = ""

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Returns a book's ClassNo, trimmed, or an empty string for an unknown accession number.
    ''' </summary>
    Public Function getClassNo(ByVal AccessionNo As Long) As String
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select ClassNo From L_AccessionRegister Where AccessionNo=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@AccessionNo", AccessionNo))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then getClassNo = Trim(DBDRd.GetString(0)) Else getClassNo = ""

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function

    ''' <summary>
    ''' Returns BookNo, following the same pattern as getClassNo.
    ''' </summary>
    Public Function getBookNo(ByVal AccessionNo As Long) As String
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select BookNo From L_AccessionRegister Where AccessionNo=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@AccessionNo", AccessionNo))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        If DBDRd.Read Then getBookNo = Trim(DBDRd.GetString(0)) Else getBookNo = ""

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
    End Function
    ' Get Font Name & Font Size
    Function getFont(ByVal prnLang As String, Optional ByVal FntSize As Byte = 1, Optional ByVal isBold As Boolean = False) As Font
        ' Builds a pixel-sized Font for a print language from L_Language. FntSize 1 means use the
        ' stored size, and any other value overrides it, so a literal size of 1 cannot be
        ' requested when the language exists. An unknown language falls back to a fixed face at 12
        ' pixels, and isBold selects Bold over Regular. The stored size must be a byte column for
        ' GetByte, and Byte limits every size to 0–255.
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select FontFace,FontSize From L_Language Where PrintLanguage=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@PrintLanguage", Trim(prnLang)))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        Dim Fnt As String, FSize As Byte
        If DBDRd.Read Then
            Fnt = Trim(DBDRd.GetString(0))
            If FntSize = 1 Then FSize = DBDRd.GetByte(1) Else FSize = FntSize

        Else
            Fnt = "Microsoft Sans Serif" : FSize = 12
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
        If isBold Then
            Return (New Font(Trim(Fnt), FSize, FontStyle.Bold, GraphicsUnit.Pixel))
        Else
            Return (New Font(Trim(Fnt), FSize, FontStyle.Regular, GraphicsUnit.Pixel))
        End If
    End Function

    ' Get Default Font
    Public Function getDefaultFont(ByVal FntSize As Byte) As Font
        ' Regular pixel-sized font in the face from getDefaultFontFace, which reads a setting on
        ' every call.
        Return (New Font(Trim(getDefaultFontFace), FntSize, FontStyle.Regular, GraphicsUnit.Pixel))
    End Function

    ' Get Default Font Face
    Public Function getDefaultFontFace() As String
        ' The setting key is looked up exactly as spelled here, FefaultFntFace, under the shared
        ' U_ID, so SetEnvironment must be called with the same spelling. A missing or blank value
        ' gives Arial.
        Dim DFFace As String = Trim(GetEnvironment("FefaultFntFace"))
        If Trim(DFFace) = "" Then
            Return ("Arial")
        Else
            Return (DFFace)
        End If
    End Function

    ''' <summary>
    ''' Uses the same existence check, single-statement transaction and 1/0 result as
    ''' SetEnvironment, but is keyed by SetupFor instead of U_ID. It does no encryption and updates
    ''' no globals.
    ''' </summary>
    Public Function SetPrintSetupEnvironment(ByVal FieldName As String, ByVal FieldValue As String, ByVal SetupFor As String) As Byte
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBTrans As OleDbTransaction
        Dim DBCmd As OleDbCommand
        Dim EnvExist As Boolean

        ' Check the record exist or not
        If IsAnyRecord("P_PrintSetupEnvironment", "SetupFor='" & Replace(Trim(SetupFor), "'", "''") & "' And FieldDetail='" & Replace(Trim(FieldName), "'", "''") & "' ") = True Then
            EnvExist = True
        Else
            EnvExist = False
        End If

        ' Transaction Obj
        DBTrans = DBCon.BeginTransaction

        Try
            If EnvExist = False Then
                ' Parameter order follows each statement's ? markers: the column list for the
                ' insert, and Set then Where for the update.
                DBCmd = New OleDbCommand("Insert Into P_PrintSetupEnvironment(SetupFor,FieldDetail,FieldValue) Values(?,?,?)", DBCon)
                DBCmd.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
                DBCmd.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
                DBCmd.Parameters.Add(New OleDbParameter("@FieldValue", Trim(FieldValue)))
            Else
                DBCmd = New OleDbCommand("Update P_PrintSetupEnvironment Set FieldValue=? Where SetupFor=? And FieldDetail=?", DBCon)
                DBCmd.Parameters.Add(New OleDbParameter("@FieldValue", Trim(FieldValue)))
                DBCmd.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
                DBCmd.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
            End If

            DBCmd.Transaction = DBTrans
            DBCmd.ExecuteNonQuery()
            DBTrans.Commit()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            DBTrans.Rollback()
            SetPrintSetupEnvironment = 0
            ' Closed here because Exit Function bypasses the close below.
            DBCon.close()
            Exit Function
        End Try
        SetPrintSetupEnvironment = 1
        DBCon.close()
    End Function

    ''' <summary>
    ''' Reads one print setting for a setup name. A missing row returns an empty string, because
    ''' Trim turns Nothing into an empty string.
    ''' </summary>
    Public Function GetPrintSetupEnvironment(ByVal FieldName As String, ByVal SetupFor As String) As String
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select FieldValue From P_PrintSetupEnvironment Where SetupFor=? And FieldDetail=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
        DBCmd.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
        Dim GE As String = Trim(DBCmd.ExecuteScalar)
        DBCmd = Nothing
        GetPrintSetupEnvironment = GE
        DBCon.close()
    End Function

    ''' <summary>
    ''' Maps an English symbol to its form in the given print language through P_SymbleMap. An
    ''' unmapped pair returns an empty string, leaving the caller to choose a fallback.
    ''' </summary>
    Function getSymble(ByVal prnLang As String, ByVal EnglishSymble As String) As String
        Dim DBCon As Object = New OleDbConnection
        DBCon.ConnectionString = ConString
        DBCon.open()

        Dim DBCmd As OleDbCommand = New OleDbCommand("Select LanguageSymble From P_SymbleMap Where PrintLanguage=? And EnglishSymble=?", DBCon)
        DBCmd.Parameters.Add(New OleDbParameter("@PrintLanguage", Trim(prnLang)))
        DBCmd.Parameters.Add(New OleDbParameter("@EnglishSymble", Trim(EnglishSymble)))
        Dim DBDRd As OleDbDataReader = DBCmd.ExecuteReader
        Dim txt As String
        If DBDRd.Read Then
            txt = Trim(DBDRd.GetString(0))
        Else
            txt = ""
        End If

        DBCmd = Nothing : DBDRd = Nothing
        DBCon.Close()
        Return (Trim(txt))
    End Function

End Module
