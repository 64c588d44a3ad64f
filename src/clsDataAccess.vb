' Wraps a single SQL Server connection for running text queries, stored procedures and
' parameterised statements, and adds helpers that read the server date or convert and shift
' Persian dates through database functions. Nearly every method follows the same path:
' OpenConnection opens the shared cnSQL only when it is closed, a command is built on it, the work
' runs, and CloseConnection closes it. The shared adapter daSQL and the row counter mCount carry
' state between calls, so Count reports whichever counting query ran last. The remote-server
' methods work on a caller-supplied connection instead.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.Common
Imports System.Windows
Imports System.Linq
Public Class clsDataAccess
    Public sSelectedItemes As String
    Public ShowJustSelected As Boolean
    Public cnSQL As SqlConnection
    ''' <summary>
    ''' Row count of the last GetDataSet, GetDataTable or GetDataTableByParameter call; the other
    ''' query methods leave it unchanged.
    ''' </summary>
    Private mCount As Integer
    ''' <summary>
    ''' Shared adapter whose SelectCommand is overwritten by each query method, so only one query
    ''' should use it at a time.
    ''' </summary>
    Private daSQL As New SqlDataAdapter
    Public SqlConnectionString As String

    Public ReadOnly Property ConnectionString()
        Get
            ' The fixed text is treated as a sentinel: only when the stored string equals it is it
            ' replaced with the DecryptData result of a built-in string. Any other value is
            ' returned as is.
            If SqlConnectionString = "Error Decrypt Data ." Then SqlConnectionString = DecryptData("Data Source=.\SQLEXPRESS;AttachDbFilename=|DataDirectory|\omegadb.MDF;Integrated Security=True;Connect Timeout=30;User Instance=False")
            Return SqlConnectionString
        End Get
    End Property

    Public Sub New(Optional ByVal DefaultDBName As String = "")
        SqlConnectionString = GetConnectionInfo()
        ' A non-blank argument replaces the whole connection string, not just a database name.
        ' Trimming means "  " (length 0) and "X" (length 1) are both ignored, and the
        ' GetConnectionInfo result is kept.
        If DefaultDBName.Trim.Length > 1 Then SqlConnectionString = DefaultDBName
        cnSQL = New SqlConnection(SqlConnectionString)
    End Sub

#Region " Propities Method "

    Public ReadOnly Property Count() As String
        Get
            ' Creates or opens a registry subkey under the current user and closes it straight
            ' away each time Count is read; the returned value does not depend on it.
            My.Computer.Registry.CurrentUser.CreateSubKey("Software\CompanyName\ProductName").Close()
            Return mCount.ToString
        End Get
    End Property

#End Region

#Region " GetDataStructureS Method "

    Public Function GetDataSet(ByVal sSql As String, ByVal tableName As String) As DataSet
        Dim ds As New DataSet
        ' Errors are skipped rather than raised. If Fill fails, ds comes back without tables,
        ' reading Tables(0) is skipped, mCount keeps its earlier value, and the connection is
        ' still closed.
        On Error Resume Next
        OpenConnection()
        daSQL.SelectCommand = BuildQueryCommand(sSql)
        daSQL.Fill(ds, tableName)
        mCount = ds.Tables(0).Rows.Count
        CloseConnection()

        Return ds
    End Function

    Public Function GetDataSet1(ByVal sSql As String) As DataSet
        Dim ds As New DataSet
        OpenConnection()
        daSQL.SelectCommand = BuildQueryCommand(sSql)
        daSQL.Fill(ds)
        CloseConnection()
        Return ds
    End Function

    Public Function GetDataTable(ByVal sSql As String) As DataTable
        Dim dtb As New DataTable
        OpenConnection()
        daSQL.SelectCommand = BuildQueryCommand(sSql)
        daSQL.Fill(dtb)
        mCount = dtb.Rows.Count
        CloseConnection()
        Return dtb
    End Function


    Public Function GetDataTableByParameter(ByVal sSql As String, ByVal mSpc As List(Of omgParameterValue)) As DataTable
        Dim dtb As New DataTable
        OpenConnection()
        daSQL.SelectCommand = BuildQueryCommand(sSql)
        For Each spc As omgParameterValue In mSpc
            ' Each omgParameterValue becomes a SqlParameter matched by name to an @-placeholder in
            ' sSql. Values are strings, so SQL Server converts them to the column types.
            daSQL.SelectCommand.Parameters.Add(New SqlParameter(spc.Name, spc.Value))
        Next
        daSQL.Fill(dtb)
        mCount = dtb.Rows.Count
        CloseConnection()
        Return dtb
    End Function

    Public Function ExecuteSQLInRemoteServer(ByVal sSql As String, ByVal sqlConn As SqlConnection) As Boolean
        Try
            Dim MyCommand As New SqlCommand(sSql)
            MyCommand.Connection = sqlConn
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function


    Public Function GetDataTableFromRemoteServer(ByVal sSql As String, ByVal sqlConn As SqlConnection) As DataTable
        Dim dtb As New DataTable
        Dim daSQL1 As New SqlDataAdapter
        Dim MyCommand As New SqlCommand

        If sqlConn.State <> ConnectionState.Open Then
            sqlConn.Open()
        End If
        daSQL1.SelectCommand = MyCommand
        MyCommand.Connection = sqlConn
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = sSql

        daSQL1.Fill(dtb)
        sqlConn.Close()
        Return dtb
    End Function

#End Region

#Region " GetDataSet and ExecuteSQL element  "
    Public Function GetSProcDSet(ByVal storedProcName As String, ByVal prmArgs() As String) As DataSet
        Dim Ds As New DataSet
        ' This local adapter hides the class-level daSQL, so a stored-procedure call does not
        ' replace the shared SelectCommand.
        Dim daSQL As New SqlDataAdapter
        OpenConnection()
        daSQL.SelectCommand = BuildSpCommand(storedProcName, prmArgs)
        daSQL.Fill(Ds)
        CloseConnection()
        Return Ds
    End Function

    Public Function ExecuteSQL(ByVal sSql As String) As Boolean
        Try
            OpenConnection()
            Dim SqlCmd As New SqlCommand(sSql)
            SqlCmd.Connection = cnSQL
            SqlCmd.ExecuteNonQuery()
            CloseConnection()
            Return True
        Catch ex As Exception
            ' Closing here as well as in the success path ensures a failed statement does not
            ' leave cnSQL open before the message box is shown.
            CloseConnection()
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Public Function ExecuteSQLQueryText(ByVal sSqlText As String) As Boolean
        Dim sSql As String
        ' The caller's text becomes the Unicode literal for sp_executesql's @statement, and the
        ' result is run through ExecuteSQL. For example, "DELETE FROM T" becomes EXEC
        ' dbo.sp_executesql @statement = N'DELETE FROM T'.
        sSql = "EXEC dbo.sp_executesql @statement = N'" & sSqlText & "' "
        Return ExecuteSQL(sSql)
    End Function

    Public Function ExecuteScalar(ByVal sSql As String) As String
        OpenConnection()
        Dim mySqlCmd As New SqlCommand(sSql)
        mySqlCmd.Connection = cnSQL
        Dim cnt As String
        Try
            ' A query that returns no rows gives Nothing here. Any execution error turns into an
            ' empty string, so callers cannot tell a failure from an empty value.
            cnt = mySqlCmd.ExecuteScalar()
        Catch ex As Exception
            cnt = ""
        End Try
        CloseConnection()
        Return cnt
    End Function
#End Region

    Friend Function ExecuteNonQuery_SP(ByVal SpName As String, ByVal Args() As SqlParameter) As Boolean
        Dim cmd As SqlCommand = BuildStoredProcedureCommand(SpName, Args)
        ' Assigning to the function name sets the default return. It becomes True only after
        ' ExecuteNonQuery succeeds, and any exception is caught silently, leaving False.
        ExecuteNonQuery_SP = False
        Try
            OpenConnection()
            cmd.Connection = cnSQL
            cmd.ExecuteNonQuery()
            ExecuteNonQuery_SP = True
            CloseConnection()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' ParamArray lets callers pass either an array or separate strings; GetSProcDSet passes its
    ''' array straight through.
    ''' </summary>
    Private Function BuildSpCommand(ByVal storedProcName As String, ByVal ParamArray prmArgs() As String) As SqlCommand
        Dim cmd As New SqlCommand(storedProcName, cnSQL)
        Dim parmName As String
        With cmd
            .CommandType = CommandType.StoredProcedure
            For Each parmName In prmArgs
                .Parameters.Add(parmName)
            Next
        End With
        Return cmd
    End Function

    Private Function BuildStoredProcedureCommand(ByVal StoredProcName As String, ByVal ParamArray Args() As SqlParameter) As SqlCommand
        Dim cmd As New SqlCommand(StoredProcName, cnSQL)
        Try
            Dim p As SqlParameter
            With cmd
                .CommandType = CommandType.StoredProcedure
                For Each p In Args
                    .Parameters.Add(p)
                Next
            End With
            Return cmd
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function BuildQueryCommand(ByVal txtQuery As String) As SqlCommand
        Dim cmd As New SqlCommand(txtQuery, cnSQL)
        cmd.CommandType = CommandType.Text
        Return cmd
    End Function

    Private Sub OpenConnection()
        ' Only a Closed connection is opened, so calling this when already open, as ExecuteSQL
        ' does inside ExecuteSQLByParameter's error path, does nothing.
        If cnSQL.State = ConnectionState.Closed Then
            cnSQL.Open()
        End If
    End Sub

    Private Sub CloseConnection()
        cnSQL.Close()
    End Sub

    Private Function CNulltrim(ByVal Filde As Object)
        ' Turns a database null into an empty string and returns any other value unchanged.
        Return IIf(IsDBNull(Filde), "", Filde)
    End Function

    Public Function GetServerDate() As Date
        ' Reads the first cell of the one-row result and converts it implicitly to the return
        ' type; the other date helpers use the same pattern.
        Return GetDataTable("Select  getdate() As MyDate ; ").Rows(0).Item(0)
    End Function

    Public Function GetServerDateFarsi() As String
        Return GetDataTable("Select dbo.fn_DateShamsi(getdate()) As MyDate ; ").Rows(0).Item(0)
    End Function

    Public Function GetServerDateFarsibyValue(ByVal DefaultDate As String) As String
        ' Doubling single quotes keeps the date inside its SQL string literal; for example, a'b is
        ' sent as 'a''b'.
        Return GetDataTable("Select dbo.fn_DateShamsi('" & Replace(DefaultDate, "'", "''") & "') As MyDate ; ").Rows(0).Item(0)
    End Function

    Public Function GetServerDatePersianToLatin(ByVal FarsiDate As String) As String
        ' In Visual Basic, Nothing compares equal to "", so both checks catch a missing date and
        ' fall back to today's Persian server date.
        If FarsiDate = "" Or FarsiDate Is Nothing Then FarsiDate = GetServerDateFarsi()
        Dim clsP As New clsPublics
        Return clsP.Cnulltrim(GetDataTable("Select dbo.fn_DatePersianToGregorian('" & Replace(FarsiDate, "'", "''") & "') As MyDate ; ").Rows(0).Item(0))
    End Function

    Public Function GetServerDatePersianAdd(ByVal DATE_FARSI As String, ByVal DAY_NUBER As Integer) As String
        If DATE_FARSI = "" Then DATE_FARSI = GetServerDateFarsi()
        ' The Persian date is converted to Gregorian, shifted by DAY_NUBER days, and converted
        ' back. A DAY_NUBER of -7 gives DATEADD(day,-7,...), one week earlier.
        Return GetDataTable("Select dbo.fn_DateShamsi(DATEADD(day," & DAY_NUBER & ",dbo.fn_DatePersianToGregorian('" & Replace(DATE_FARSI, "'", "''") & "'))) As MyDate ; ").Rows(0).Item(0)
    End Function

    Public Function GetServerDatePersianAddByInterVal(ByVal Interval As DateInterval, ByVal Number As Integer, ByVal DateFarsi As String) As String
        ' All ten DateInterval values are mapped to T-SQL datepart names below, so "Month" is used
        ' only for a value outside the enumeration.
        Dim DurationName As String = "Month"
        Select Case Interval
            Case Microsoft.VisualBasic.DateInterval.Year
                DurationName = "Year"
            Case Microsoft.VisualBasic.DateInterval.Quarter
                DurationName = "Quarter"
            Case Microsoft.VisualBasic.DateInterval.Month
                DurationName = "Month"
            Case Microsoft.VisualBasic.DateInterval.DayOfYear
                DurationName = "DayOfYear"
            Case Microsoft.VisualBasic.DateInterval.Day
                DurationName = "Day"
            Case Microsoft.VisualBasic.DateInterval.WeekOfYear
                DurationName = "Week"
            Case Microsoft.VisualBasic.DateInterval.Weekday
                DurationName = "Weekday"
            Case Microsoft.VisualBasic.DateInterval.Hour
                DurationName = "Hour"
            Case Microsoft.VisualBasic.DateInterval.Minute
                DurationName = "Minute"
            Case Microsoft.VisualBasic.DateInterval.Second
                DurationName = "Second"
        End Select
        If DateFarsi = "" Then DateFarsi = GetServerDateFarsi()
        Return GetDataTable("Select dbo.fn_DateShamsi(DATEADD(" & DurationName & "," & Number & ",dbo.fn_DatePersianToGregorian('" & Replace(DateFarsi, "'", "''") & "'))) As MyDate ; ").Rows(0).Item(0)
    End Function

    Public Function GetServerDatePersinDiff(ByVal DATE_FARSI_FIRST As String, ByVal DATE_FARSI_SECOND As String) As Long
        If DATE_FARSI_FIRST = "" Then DATE_FARSI_FIRST = GetServerDateFarsi()
        If DATE_FARSI_SECOND = "" Then DATE_FARSI_SECOND = GetServerDateFarsi()
        ' DATEDIFF(DAY, first, second) is positive when the second date is later; an empty
        ' argument on either side stands for today.
        Return GetDataTable("Select DATEDIFF(DAY,dbo.fn_DatePersianToGregorian('" & Replace(DATE_FARSI_FIRST, "'", "''") & "'),dbo.fn_DatePersianToGregorian('" & Replace(DATE_FARSI_SECOND, "'", "''") & "')) As MyDate ; ").Rows(0).Item(0)
    End Function

    Public Function getFieldLength(ByVal tablename As String, ByVal columnname As String) As Integer
        OpenConnection()

        Dim sb As New SqlConnectionStringBuilder
        sb.ConnectionString = cnSQL.ConnectionString
        Dim servername As String = sb.DataSource
        Dim dbname As String = sb.InitialCatalog
        Dim schema As String = "dbo"
        ' GetSchema's COLUMNS restrictions are catalog, schema, table and column in that order,
        ' with the schema fixed to dbo. Rows(0) requires the column to exist in the connection's
        ' initial catalog.
        Dim Restrictions() As String = New String() {dbname, schema, tablename, columnname}
        ' CHARACTER_MAXIMUM_LENGTH holds the declared length for character columns only.
        Dim Len As Integer = cnSQL.GetSchema("COLUMNS", Restrictions).Rows(0).Item("CHARACTER_MAXIMUM_LENGTH")
        CloseConnection()
        Return Len
    End Function

    Public Function AddErrorLog(ByVal ERR_CODE As Long, ByVal ERR_CODE_DESC As String, ByVal ERR_DESC As String, ByVal ERR_USER_ID As String,
                                ByVal ERR_TYPE As Long, ByVal ERR_TYPE_DESC As String, ByVal ERR_DATE As Date, ByVal ERR_IP As String,
                                Optional ERR_CODE1 As Long = 0, Optional ERR_DESC1 As String = "") As Boolean

        ' Parameters are matched to placeholders by name, so their order here does not have to
        ' follow the column list. ERR_DATE and the numeric codes pass through omgParameterValue's
        ' string Value.
        Dim mSPC As New List(Of omgParameterValue) From {
               New omgParameterValue With {.Name = "@ERR_DESC1", .Value = ERR_DESC1},
            New omgParameterValue With {.Name = "@ERR_CODE_DESC", .Value = ERR_CODE_DESC},
            New omgParameterValue With {.Name = "@ERR_DESC", .Value = ERR_DESC},
            New omgParameterValue With {.Name = "@ERR_USER_ID", .Value = ERR_USER_ID},
            New omgParameterValue With {.Name = "@ERR_TYPE", .Value = ERR_TYPE},
            New omgParameterValue With {.Name = "@ERR_TYPE_DESC", .Value = ERR_TYPE_DESC},
            New omgParameterValue With {.Name = "@ERR_IP", .Value = ERR_IP},
            New omgParameterValue With {.Name = "@ERR_DATE", .Value = ERR_DATE},
            New omgParameterValue With {.Name = "@ERR_CODE1", .Value = ERR_CODE1},
            New omgParameterValue With {.Name = "@ERR_CODE", .Value = ERR_CODE}
        }

        Dim InsertSql = "Insert Into tbl_ErrorLog (ERR_CODE, ERR_CODE_DESC , ERR_DESC , ERR_USER_ID , ERR_TYPE , ERR_TYPE_DESC , ERR_IP , ERR_DATE, ERR_CODE1 , ERR_DESC1 ) VALUES(@ERR_CODE, @ERR_CODE_DESC , @ERR_DESC , @ERR_USER_ID , @ERR_TYPE , @ERR_TYPE_DESC , @ERR_IP , @ERR_DATE, @ERR_CODE1 , @ERR_DESC1 ) ;"
        Return ExecuteSQLByParameter(InsertSql, mSPC)


    End Function

    Public Function ExecuteSQLByParameter(ByVal sSql As String, mSpc As List(Of omgParameterValue), Optional ByVal UserCode As Long = 0, Optional ByRef ErrorMessage As String = "") As Boolean
        mSpc.Distinct()
        OpenConnection()
        Dim SqlTrans As SqlTransaction
        ' The statement runs inside a ReadCommitted transaction, so it is committed only if
        ' ExecuteNonQuery succeeds.
        SqlTrans = cnSQL.BeginTransaction(IsolationLevel.ReadCommitted)
        Dim SqlCmd As New SqlCommand(sSql)
        SqlCmd.Connection = cnSQL
        SqlCmd.Transaction = SqlTrans 'Associate the transaction with this command.
        Try
            For Each spc As omgParameterValue In mSpc
                SqlCmd.Parameters.Add(New SqlParameter(spc.Name, spc.Value))
            Next

            SqlCmd.ExecuteNonQuery()
            SqlTrans.Commit()
            CloseConnection()
            Return True

        Catch ex As SqlException
            Try
                ' ByRef ErrorMessage hands the failure text back to the caller as well as writing
                ' it to the console.
                ErrorMessage = "An exception of type " & ex.GetType().ToString & _
                " was encountered while attempting to roll back the transaction." & ex.Message
                Console.WriteLine(ErrorMessage)
                Console.WriteLine(sSql)
                ' After rollback the connection is still open. ExecuteSQL reuses it to log the
                ' failure with ERR_TYPE 1 and the server error number, then closes it.
                SqlTrans.Rollback()
                ExecuteSQL("Insert Into tbl_ErrorLog (ERR_CODE, ERR_CODE_DESC , ERR_DESC , ERR_USER_ID , ERR_TYPE , ERR_TYPE_DESC , ERR_IP , ERR_DATE , ERR_CODE1) VALUES(" & ex.Number & ", '" & ex.GetType().ToString & "' , '" & Replace(ex.Message & sSql, "'", "''") & "' ,  'SQL " & UserCode.ToString & "'  , 1 , 'SQL-EXEC ERROR ' , 'SQL-EXEC' , getdate() ,  " & UserCode & "  ) ;")
            Catch exRollback As Exception
                ErrorMessage = exRollback.Message
                ' A completed transaction's Connection becomes Nothing, so this second log entry,
                ' with code 1 and ERR_TYPE 2, is written only while the transaction is still
                ' attached.
                If SqlTrans.Connection IsNot Nothing Then
                    Console.WriteLine("An exception of type " + exRollback.GetType().ToString() + _
                " was encountered while attempting to roll back the transaction.")
                    ExecuteSQL("Insert Into tbl_ErrorLog (ERR_CODE, ERR_CODE_DESC , ERR_DESC , ERR_USER_ID , ERR_TYPE , ERR_TYPE_DESC , ERR_IP , ERR_DATE, ERR_CODE1 ) VALUES(1, '" & exRollback.GetType.ToString & "' , '" & Replace(exRollback.Message & sSql, "'", "''") & "' , 'SQL " & UserCode.ToString & "' , 2 , 'SQL-EXEC ERROR ' , 'SQL-EXEC' , getdate() ,  " & UserCode & " ) ;")
                End If
            End Try
            ' Only SqlException is caught here; any other exception type reaches the caller.
            Return False
        End Try
    End Function

End Class


''' <summary>
''' Name/value pair used to build SqlParameters by name in the parameterised query methods; the
''' value is always held as a string.
''' </summary>
Public Class omgParameterValue
    Public Property Name As String
    Public Property Value As String
End Class
