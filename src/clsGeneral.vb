Option Strict Off
Option Explicit On


Imports ADODB

''' <summary>
''' Lookup and helper methods built on clsDataAccess. Most of them take an ID or code, build a SQL
''' statement by string concatenation, run it through the inherited GetDataTable and read the first
''' row. When no row comes back they fall back to 0, an empty string or Nothing. Writes go through
''' the inherited ExecuteSQL. The one exception is the picture upload, which uses a SqlDataAdapter
''' so the binary column can be sent as a parameter. Several methods also bind results to WinForms
''' controls or show message boxes, so callers get UI side effects as well as return values.
''' </summary>
Public Class clsGeneral
    Inherits clsDataAccess

    Public PubServerName As String = ""
    Public PubDatabaseName As String = ""
    Public PubUserName As String = ""
    Public PubPasswordName As String = ""

    ''' <summary>
    ''' Copy of the inherited ConnectionString, taken once in the constructor. If the base value
    ''' changes later, CnString keeps the old text.
    ''' </summary>
    Public CnString As String

    Public Sub New()
        ' MyBase.New has to be the first statement of a constructor. That ensures the base object
        ' exists before CnString copies its ConnectionString on the next line.
        MyBase.New("")
        CnString = ConnectionString
    End Sub

    ''' <summary>
    ''' True when tbl_CustomerSub holds a row pairing this CustomerID with this CustomerIDDetail. A
    ''' zero CustomerID returns False without a query, but a zero CustomerIDDetail is still searched
    ''' for.
    ''' </summary>
    Public Function isCustomerSub(CustomerID As Long, CustomerIDDetail As Long) As Boolean

        If CustomerID = 0 Then Return False

        ' Both IDs are Long, so the concatenation writes them as plain digits into the WHERE
        ' clause.
        Dim ReturnDataTable As DataTable = GetDataTable("SELECT CU_IDDetail FROM tbl_CustomerSub Where CU_ID = " & CustomerID & " And CU_IDDetail = " & CustomerIDDetail & "   ; ")

        ' Any number of matching rows counts, so duplicates in tbl_CustomerSub still give True.
        If ReturnDataTable.Rows.Count > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Counts only customers whose row has CU_Active = 0. The ID arrives as text, and under Option
    ''' Strict Off the comparison with 0 converts it to a number first. It must therefore be numeric
    ''' text, and it is pasted unquoted into the WHERE clause.
    ''' </summary>
    Public Function isCustomer(CustomerID As String) As Boolean

        If CustomerID = 0 Then Return False

        Dim ReturnDataTable As DataTable = GetDataTable("SELECT CU_ID FROM tbl_Customer Where CU_ID = " & CustomerID & " AND CU_Active = 0  ; ")

        If ReturnDataTable.Rows.Count > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Same pattern as isCustomer for tbl_Acs, with no active-flag filter. The text ID must also be
    ''' numeric for the comparison with 0.
    ''' </summary>
    Public Function isAcs(AcsID As String) As Boolean

        If AcsID = 0 Then Return False

        Dim ReturnDataTable As DataTable = GetDataTable("SELECT Acs_ID FROM tbl_Acs Where Acs_ID = " & AcsID & "  ; ")

        If ReturnDataTable.Rows.Count > 0 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Finds a name whose CRM_TEL or CRM_CELL_PHONE ends with the given number, because the leading
    ''' % matches any prefix: "1234567" matches a stored "0211234567". Quotes are doubled before
    ''' embedding. TOP 1 has no ORDER BY, so when several rows match, which name comes back is up to
    ''' the server. Returns "" when nothing matches.
    ''' </summary>
    Public Function GetCrmTelName(ByVal PhoneNumber As String) As String
        Dim ReturnDatatable As New DataTable
        ReturnDatatable = GetDataTable(" SELECT TOP 1 CRM_NAME FROM  [dbo].[vw_CrmPeopleList] WHERE  (CRM_TEL like '%" & Replace(PhoneNumber.Trim(), "'", "''") & "'  OR [CRM_CELL_PHONE] like '%" & Replace(PhoneNumber.Trim(), "'", "''") & "' )  ")
        Dim ReturnValue As String = ""
        If ReturnDatatable.Rows.Count > 0 Then
            ' The value is assigned to a String, so Option Strict Off converts the cell
            ' implicitly.
            ReturnValue = ReturnDatatable.Rows(0)("CRM_NAME")
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Same suffix match on both phone columns, but returns every column of up to 20 rows. ORDER BY
    ''' CRM_DATE is ascending, so TOP 20 keeps the rows with the earliest dates.
    ''' </summary>
    Public Function FillCrmTelList(ByVal PhoneNumber As String) As DataTable

        Return GetDataTable(" SELECT TOP 20 * FROM  [dbo].[vw_CrmPeopleList] WHERE  (CRM_TEL like '%" & Replace(PhoneNumber.Trim(), "'", "''") & "'  OR [CRM_CELL_PHONE] like '%" & Replace(PhoneNumber.Trim(), "'", "''") & "' )  Order By CRM_DATE  ")

    End Function


    ''' <summary>
    ''' Same existence test as isCustomer against tbl_UserMemberShip, without any active filter.
    ''' </summary>
    Public Function isUserMemberShip(CustomerID As String) As Boolean

        If CustomerID = 0 Then Return False

        Dim ReturnDataTable As DataTable = GetDataTable("SELECT CU_ID FROM tbl_UserMemberShip Where CU_ID = " & CustomerID & "  ; ")

        If ReturnDataTable.Rows.Count > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Condition is a bare predicate, and the method adds " Where " itself. For example ("tbl_X",
    ''' "ID", "Y=1") produces "SELECT Max(ID ) as MaxValue FROM tbl_X Where Y=1 ; ". A blank
    ''' Condition drops the clause and takes the maximum over the whole table.
    ''' </summary>
    Public Function FindMaxRecord(ByVal TableName As String, ByVal FieldName As String, Optional ByVal Condition As String = "") As Long

        If Len(Trim(Condition)) <> 0 Then Condition = " Where " & Condition

        Dim SQLMaxRecord As String = "SELECT Max(" & Trim(FieldName) & " ) as MaxValue  FROM  " & Trim(TableName) & "    " & Trim(Condition) & "  ; "

        Dim Mytable As New DataTable

        Mytable = GetDataTable(SQLMaxRecord)
        ' MAX without GROUP BY returns one row even when nothing matches; its value is then NULL.
        ' So this zero branch is reached only when GetDataTable gives no rows at all, and the NULL
        ' case goes through Cnulltrim and Val instead.
        If Mytable.Rows.Count < 1 Then
            Return 0
        Else
            ' Val reads the leading numeric part of the text. The Double it returns is narrowed to
            ' Long by the implicit conversion that Option Strict Off allows.
            FindMaxRecord = Val(ClsPublic.Cnulltrim(Mytable.Rows(0)("MaxValue")))
        End If

    End Function

    Public Function FindMinRecord(ByVal TableName As String, ByVal FieldName As String, Optional ByVal Condition As String = "") As Long

        If Len(Trim(Condition)) <> 0 Then Condition = " Where " & Condition

        Dim SQLMaxRecord As String = "SELECT Min(" & Trim(FieldName) & " ) as MaxValue  FROM  " & Trim(TableName) & "    " & Trim(Condition) & "  ; "

        Dim Mytable As New DataTable

        Mytable = GetDataTable(SQLMaxRecord)
        If Mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindMinRecord = Val(ClsPublic.Cnulltrim(Mytable.Rows(0)("MaxValue").ToString))
        End If

    End Function

    ''' <summary>
    ''' Returns the given field or expression from the first row as text. The result is typed
    ''' Object, so callers get the Integer 0 when there is no row and a String otherwise. Without
    ''' ORDER BY, the first row of a multi-row result is whatever the server sends first.
    ''' </summary>
    Public Function FindRecordItem(ByVal TableName As String, ByVal FieldName As String, Optional ByVal Condition As String = "") As Object

        FindRecordItem = Nothing

        If Len(Trim(Condition)) <> 0 Then Condition = " Where " & Condition

        Dim SQLMaxRecord As String = "SELECT   " & Trim(FieldName) & "   as MaxValue  FROM  " & Trim(TableName) & "    " & Trim(Condition) & "  ; "

        Dim Mytable As New DataTable

        Mytable = GetDataTable(SQLMaxRecord)
        If Mytable.Rows.Count < 1 Then
            FindRecordItem = 0
        Else
            FindRecordItem = ClsPublic.Cnulltrim(Mytable.Rows(0)("MaxValue").ToString)
        End If

    End Function


    ''' <summary>
    ''' Unlike FindMaxRecord, SQLCondition is appended verbatim, so the caller must include the
    ''' WHERE keyword. ("tbl_X", "Where Y=1") gives "SELECT count( * ) as CountRecord FROM tbl_X
    ''' Where Y=1 ; ", and "" counts the whole table.
    ''' </summary>
    Public Function FindCountRecord(ByVal TableName As String, ByVal SQLCondition As String) As Long

        Dim SQLCountRecord As String = "SELECT count( * ) as CountRecord FROM  " & Trim(TableName) & "  " & SQLCondition & "  ; "

        Dim Mytable As New DataTable

        Mytable = GetDataTable(SQLCountRecord)

        FindCountRecord = 0

        If Mytable.Rows.Count > 0 Then FindCountRecord = Val(Mytable.Rows(0)("CountRecord"))

        ' Releases the table after the result has already been stored in the function name.
        Mytable.Clear()
        Mytable = Nothing

    End Function

    ''' <summary>
    ''' Same verbatim-condition rule as FindCountRecord. SUM over no matching rows yields one NULL
    ''' cell; DBNull.ToString is "" and Val("") is 0, so no match returns 0. A fractional sum is
    ''' rounded by the Double-to-Long conversion.
    ''' </summary>
    Public Function FindSumRecord(ByVal TableName As String, ByVal SQLFieldName As String, ByVal SQLCondition As String) As Long

        Dim SQLMaxRecord As String = "SELECT Sum( " & Trim(SQLFieldName) & " ) as CountRecord FROM  " & Trim(TableName) & "  " & SQLCondition & "  ; "

        Dim Mytable As New DataTable

        Mytable = GetDataTable(SQLMaxRecord)
        If Mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindSumRecord = Val(Mytable.Rows(0)("CountRecord").ToString)
        End If

    End Function

    ''' <summary>
    ''' Same verbatim-condition rule. The average passes through Val and then the implicit Long
    ''' conversion, which rounds to the nearest value with ties to even: 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Public Function FindAverageRecord(ByVal TableName As String, ByVal SQLFieldName As String, ByVal SQLCondition As String) As Long

        Dim SQLMaxRecord As String = "SELECT AVG( " & Trim(SQLFieldName) & " ) as AVGRecord FROM  " & Trim(TableName) & "  " & SQLCondition & "  ; "

        Dim Mytable As New DataTable

        Mytable = GetDataTable(SQLMaxRecord)
        If Mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindAverageRecord = Val(Mytable.Rows(0)("AVGRecord").ToString)
        End If

    End Function

    ''' <summary>
    ''' Dispatches on a combo index. Indexes 0, 1 and 2 read PR_MinPrice, PR_Price and PR_MaxPrice
    ''' from TBL_InvProduct. Indexes 3, 4 and 5 call fn_InvPriceTableGet with PriceType 0, 1 and 2,
    ''' so index 4 becomes PriceType 1. Any other index returns 0, and IN_Date is used only by cases
    ''' 3 to 5.
    ''' </summary>
    Public Function getPriceFromTable(ByVal PriceComboBox As Integer, ByVal ProductCode As Long, ByVal invCode As Integer, ByVal YearWork As Integer, ByVal IN_Date As String) As Long
        Select Case PriceComboBox
            Case 0  'MinPrice
                Return FindProductMinPrice(ProductCode, invCode, YearWork)
            Case 1  'price from Product
                Return FindProductPrice(ProductCode, invCode, YearWork)
            Case 2  'MaxPrice
                Return FindProductMaxPrice(ProductCode, invCode, YearWork)
            Case 3
                Return FindProductPriceFromInvPriceTable(ProductCode, invCode, YearWork, IN_Date, 0)
            Case 4
                Return FindProductPriceFromInvPriceTable(ProductCode, invCode, YearWork, IN_Date, 1)
            Case 5
                Return FindProductPriceFromInvPriceTable(ProductCode, invCode, YearWork, IN_Date, 2)
            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Returns NA_Desc from tbl_Name for the id, or "" when the id is absent.
    ''' </summary>
    Public Function FindSystemName(ByVal SystemID As Long) As String
        FindSystemName = ""
        Dim SQLStr As String = "Select (NA_Desc) AS FullName From  tbl_Name  Where NA_ID = " & SystemID & " ;"

        Dim MyDataTable As New DataTable
        MyDataTable = GetDataTable(SQLStr)

        If MyDataTable.Rows.Count < 1 Then
            FindSystemName = ""
        Else
            FindSystemName = ClsPublic.Cnulltrim(MyDataTable.Rows(0)("FullName")).ToString
        End If

    End Function


    ''' <summary>
    ''' Looks up ERRORFILE by ID and shows its Description in a critical box, returning True. If the
    ''' ID is missing it shows a fixed generic message and returns False. The result therefore tells
    ''' whether a specific text was found, not whether an error happened.
    ''' </summary>
    Public Function ErrorMesageBox(ByVal MyErrorNumber As Long) As Boolean
        Dim SQLStr As String = "SELECT * FROM ERRORFILE WHERE ID = " & MyErrorNumber & " ; "
        Dim mdt As New DataTable

        mdt = GetDataTable(SQLStr)

        If mdt.Rows.Count < 1 Then
            MsgBox("انجام این عملیات با مشکل روبر شده است برای حل مشکل به مدیر برنامه مراجعه نمائید", MsgBoxStyle.Critical, "")
            ErrorMesageBox = False
        Else
            MsgBox(ClsPublic.Cnulltrim(mdt.Rows(0)("Description")).ToString, MsgBoxStyle.Critical, "اخطاريه به کاربر ")
            Return True
        End If

    End Function

    ''' <summary>
    ''' Opens the OLE DB Data Link dialog through late-bound COM, so the DataLinks component must be
    ''' registered on the machine. A non-empty cnStringToEdit seeds the dialog; otherwise the user
    ''' builds a new string. Returns the resulting connection string, or "" when a new prompt is
    ''' cancelled.
    ''' </summary>
    Public Function getADOConnectionString(Optional ByVal cnStringToEdit As String = "", Optional ByVal sPrePromptUserMessage As String = "") As String
        'prompts the user to edit cnStringToEdit, or if a blank string, prompts the user for a value to be 
        'returned back to the caller

        On Error GoTo ErrH
        ' sOp records which step is running so the error handler can name it in its message.
        Dim sOp As String
        sOp = "Creating Datalinks object."
        Dim oDataLinks, oCn
        oDataLinks = CreateObject("DataLinks")

        ' VB string comparison treats Nothing as "", so a Nothing argument also takes the
        ' new-prompt branch.
        If "" <> cnStringToEdit Then
            If "" <> sPrePromptUserMessage Then
                MsgBox(sPrePromptUserMessage, vbInformation, "Connecting to Database...")
            End If

            sOp = "Creating ADODB.Connection object"
            'editing existing connection string
            oCn = CreateObject("ADODB.Connection")
            oCn.ConnectionString = cnStringToEdit
            sOp = "Prompting user to  edit  connect string"
            oDataLinks.PromptEdit(oCn)
        Else
            'prompting for new value
            sOp = "Prompting user for  new  connect string"
            oCn = oDataLinks.PromptNew()
        End If


        If oCn Is Nothing Then
            getADOConnectionString = "" 'user hit the Cancel button
        Else
            getADOConnectionString = oCn.ConnectionString
        End If

        oCn = Nothing
        Exit Function
' Any COM failure lands here. The message names the step from sOp and shows the Err fields; the
' function name was never assigned on this path, so the function returns Nothing.
ErrH:
        oCn = Nothing
        MsgBox("Error While [" & sOp & "].  Details are below: " & vbCrLf _
            & "Description:[" & Err.Description & "]." & vbCrLf _
            & "Source:[" & Err.Source & "]." & vbCrLf _
            & "Number:[" & Err.Number & "]." & vbCrLf _
            & "Help File:[" & Err.HelpFile & "]." & vbCrLf, vbCritical, "Error Connecting to Database.")
        Exit Function
    End Function

    ''' <summary>
    ''' Writes FieldName, a binary value such as bytes from a picture column, to FilePathImage
    ''' through an ADODB.Stream. Type 1 is adTypeBinary and SaveToFile option 2 is
    ''' adSaveCreateOverWrite, so an existing file is replaced. Errors show a message box, and the
    ''' return value is always "".
    ''' </summary>
    Public Function GetImageFromDatabase(ByVal FilePathImage As String, ByVal FieldName As Object) As String
        GetImageFromDatabase = ""

        Dim objImage As New ADODB.Stream
        Dim objStream As New ADODB.Stream

        On Error GoTo ErrorHandler
        objStream.Type = 1
        objStream.Open()
        objStream.Write(FieldName)
        objStream.SaveToFile(FilePathImage, 2)
        objStream.Close()
        Exit Function

ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "")
        Exit Function
    End Function

    ''' <summary>
    ''' Reverse of the previous method: loads the whole file as binary and hands the bytes back
    ''' through the ByRef FieldName. AddImageToDatabase passes a DataRow cell here. VB writes a
    ''' ByRef property argument back after the call, so the bytes end up in that cell.
    ''' </summary>
    Public Function SetImageToDatabase(ByVal FilePathImage As String, ByRef FieldName As Object) As String

        Dim objImage As New ADODB.Stream

        SetImageToDatabase = ""
        On Error GoTo ErrorHandler

        With objImage
            .Type = 1
            .Open()
            .LoadFromFile(FilePathImage)
            FieldName = .Read()
            .Close()
        End With

        Exit Function

ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "")
        Exit Function
    End Function

    ''' <summary>
    ''' On any error this shows a message box. The function name is never assigned, so the String
    ''' result is Nothing on every path.
    ''' </summary>
    Public Function SetImageToDataRows(ByVal img As Image, ByRef FieldName As Object) As String
        On Error GoTo ErrorHandler

        Dim objImage As New ADODB.Stream

        objImage.Type = 1
        objImage.Open(img)
        FieldName = objImage.Read()
        objImage.Close()
        Exit Function

ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "")
        Exit Function
    End Function

    ''' <summary>
    ''' Removes only the picture row matching all six keys. The delete inside AddImageToDatabase is
    ''' broader and uses just the first three.
    ''' </summary>
    Public Function DeleteDatabasePics(ByVal FORM_ID As Byte, ByVal ITEM_ID As Long, ByVal ITEM_NO As Byte, ByVal PIC_CODE1 As Long, ByVal PIC_CODE2 As Long, ByVal PIC_CODE3 As Long) As Boolean
        'Delete
        Dim SQLString As String
        SQLString = "DELETE   FROM TBL_PICS WHERE FORM_ID = " & FORM_ID & "  AND ITEM_ID = " & ITEM_ID & " AND ITEM_NO = " & ITEM_NO & "  And    PIC_CODE1  = " & PIC_CODE1 & "   AND     PIC_CODE2  = " & PIC_CODE2 & "   AND   PIC_CODE3  = " & PIC_CODE3 & "   ;"
        Return ExecuteSQL(SQLString)
    End Function

    ''' <summary>
    ''' Stores a picture file for the (FORM_ID, ITEM_ID, ITEM_NO) slot in steps: size check, delete
    ''' the slot, insert a row holding the name and codes, read it back, put the file bytes into its
    ''' ITEM_PICS cell, then push that cell with a parameterised UPDATE. Returns True on success.
    ''' Any error shows a message and returns False, possibly after the insert has already run.
    ''' </summary>
    Public Function AddImageToDatabase(ByVal FORM_ID As Byte, ByVal ITEM_ID As Long, ByVal ITEM_NO As Byte, ByVal FileAddess As String, ByVal PIC_CODE1 As Long, ByVal PIC_CODE2 As Long, ByVal PIC_CODE3 As Long, Optional ByVal MaxImages As Boolean = False) As Boolean

        Dim ObjectDataTable As DataTable
        AddImageToDatabase = False

        On Error GoTo ErrorHandler

        ' Unless MaxImages is True, files over 40000 bytes are refused before the database is
        ' touched. A 40001-byte file shows the message and returns the initial False.
        If MaxImages = False Then
            If My.Computer.FileSystem.GetFileInfo(FileAddess).Length > 40000 Then
                MsgBox("مقدار تصویر نمی تواند بزرگتر از 40000 بایت باشد تصویر را درست انتخاب نمائید", MsgBoxStyle.Critical, "")
                Exit Function
            End If
        End If

        Dim SQLString As String
        ' This delete matches only the three slot keys, so every picture in the slot goes
        ' regardless of its PIC_CODE values. That leaves one row for the triple after the insert.
        SQLString = "DELETE   FROM TBL_PICS WHERE FORM_ID = " & FORM_ID & "  AND ITEM_ID = " & ITEM_ID & " AND ITEM_NO = " & ITEM_NO & "  ;"
        ExecuteSQL(SQLString)

        ' Only the bare file name is stored, with quotes doubled and an N prefix for Unicode.
        ' ITEM_PICS stays empty until the adapter update below.
        SQLString = "INSERT INTO TBL_PICS (FORM_ID , ITEM_ID , ITEM_NO , FileName , PIC_CODE1  , PIC_CODE2  , PIC_CODE3) VALUES( " & FORM_ID & " , " & ITEM_ID & " , " & ITEM_NO & "  ,  N'" & Replace(System.IO.Path.GetFileName(FileAddess), "'", "''") & "' , " & PIC_CODE1 & "  , " & PIC_CODE2 & "  , " & PIC_CODE3 & "  )  ;"
        ExecuteSQL(SQLString)

        SQLString = "Select  ITEM_PICS  FROM TBL_PICS WHERE FORM_ID = " & FORM_ID & "  AND ITEM_ID = " & ITEM_ID & " AND ITEM_NO = " & ITEM_NO & " And    PIC_CODE1  = " & PIC_CODE1 & "   AND     PIC_CODE2  = " & PIC_CODE2 & "   AND   PIC_CODE3  = " & PIC_CODE3 & "     ;"

        ObjectDataTable = New DataTable
        ObjectDataTable.Clear()

        Dim sdaObject As New SqlClient.SqlDataAdapter

        ' UpdateCommand and SelectCommand each get their own new SqlConnection from
        ' SqlConnectionString. The adapter opens and closes these itself during Fill and Update.
        Dim SqlOject As New SqlClient.SqlCommand("Update TBL_PICS SET ITEM_PICS = @ITEM_PICS    WHERE FORM_ID = " & FORM_ID & "  AND ITEM_ID = " & ITEM_ID & " AND ITEM_NO = " & ITEM_NO & "  And    PIC_CODE1  = " & PIC_CODE1 & "   AND     PIC_CODE2  = " & PIC_CODE2 & "   AND   PIC_CODE3  = " & PIC_CODE3 & "   ;", New SqlClient.SqlConnection(SqlConnectionString))

        Dim sqlSelect As New SqlClient.SqlCommand("Select  ITEM_PICS  FROM TBL_PICS WHERE FORM_ID = " & FORM_ID & "  AND ITEM_ID = " & ITEM_ID & " AND ITEM_NO = " & ITEM_NO & "  And    PIC_CODE1  = " & PIC_CODE1 & "   AND     PIC_CODE2  = " & PIC_CODE2 & "   AND   PIC_CODE3  = " & PIC_CODE3 & "   ;", New SqlClient.SqlConnection(SqlConnectionString))


        ObjectDataTable = GetDataTable("Select  ITEM_PICS  FROM TBL_PICS WHERE FORM_ID = " & FORM_ID & "  AND ITEM_ID = " & ITEM_ID & " AND ITEM_NO = " & ITEM_NO & "  And    PIC_CODE1  = " & PIC_CODE1 & "   AND     PIC_CODE2  = " & PIC_CODE2 & "   AND   PIC_CODE3  = " & PIC_CODE3 & "    ;")

        sdaObject.UpdateCommand = SqlOject
        sdaObject.SelectCommand = sqlSelect


        ' @ITEM_PICS is bound to the ITEM_PICS source column with DataRowVersion.Current and typed
        ' as SQL Server image. Update therefore sends the value just placed in the row.
        SqlOject.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ITEM_PICS", System.Data.SqlDbType.Image, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ITEM_PICS", System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        sdaObject.Fill(ObjectDataTable)

        SetImageToDatabase(FileAddess, ObjectDataTable.Rows(0)("ITEM_PICS"))

        ' Update runs UpdateCommand for each row whose RowState is Modified, which is how the file
        ' bytes reach the database.
        sdaObject.Update(ObjectDataTable)

        ObjectDataTable.Clear()

        AddImageToDatabase = True
        Exit Function

ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, Nothing)
        Return False
    End Function

    ''' <summary>
    ''' Returns the stored picture for all six keys. It returns Nothing when there is no row, when
    ''' ITEM_PICS is NULL, or when decoding fails (after a message box). The bytes are copied into a
    ''' MemoryStream, and Image.FromStream builds the Image from that stream.
    ''' </summary>
    Public Function GetImageFromDatabase(ByVal FORM_ID As Byte, ByVal ITEM_ID As Long, ByVal ITEM_NO As Byte, ByVal PIC_CODE1 As Long, ByVal PIC_CODE2 As Long, ByVal PIC_CODE3 As Long) As Image

        Dim SqlRow As System.IO.MemoryStream
        Dim ObjectDataTable As DataTable
        Dim ObjectDataRow As DataRow

        On Error GoTo ErrorHandler

        ObjectDataTable = New DataTable
        ObjectDataTable = GetDataTable("SELECT ITEM_PICS  , FileName  FROM TBL_PICS  WHERE  FORM_ID = " & FORM_ID & "  AND ITEM_ID = " & ITEM_ID & " AND ITEM_NO = " & ITEM_NO & "  And    PIC_CODE1  = " & PIC_CODE1 & "   AND     PIC_CODE2  = " & PIC_CODE2 & "   AND   PIC_CODE3  = " & PIC_CODE3 & "   ;")

        If ObjectDataTable.Rows.Count < 1 Then
            Return Nothing
        End If

        ObjectDataRow = ObjectDataTable.Rows(0)

        If IsDBNull(ObjectDataRow("ITEM_PICS")) = True Then
            Return Nothing
        Else
            SqlRow = New System.IO.MemoryStream
            SqlRow.Write(CType(ObjectDataRow("ITEM_PICS"), Byte()), 0, CType(ObjectDataRow("ITEM_PICS"), Byte()).Length)

            GetImageFromDatabase = Image.FromStream(SqlRow)
        End If

        Exit Function

ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, Nothing)
        Return Nothing
    End Function


    ''' <summary>
    ''' Reads Pr_Desc1 instead of Pr_Desc; otherwise the same as FindProductName.
    ''' </summary>
    Public Function FindProductNameForging(ByVal ProductID As Long) As String
        FindProductNameForging = ""
        Dim SQLStr As String = "SELECT  Pr_Desc1 FROM  TBL_Product WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindProductNameForging = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_DESC1")))
        End If

    End Function

    ''' <summary>
    ''' Returns the product description from TBL_Product, or "" when the id has no row.
    ''' </summary>
    Public Function FindProductName(ByVal ProductID As Long) As String
        FindProductName = ""
        Dim SQLStr As String = "SELECT  Pr_Desc FROM  TBL_Product WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindProductName = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_DESC")))
        End If

    End Function

    ''' <summary>
    ''' Reads PR_Price from TBL_InvProduct, keyed by product, InvCode and PR_Year, so one product
    ''' can have a different price per InvCode and year. Returns 0 when that combination has no row.
    ''' </summary>
    Public Function FindProductPrice(ByVal ProductID As Long, ByVal invCode As Integer, ByVal YearWork As Integer) As Long
        FindProductPrice = 0
        Dim SQLStr As String = "SELECT  PR_Price FROM  TBL_InvProduct WHERE PR_ID =   " & ProductID & " And InvCode = " & invCode & " And PR_Year = " & YearWork & "   ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductPrice = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_Price")))
        End If

    End Function

    ''' <summary>
    ''' Same three-part key as FindProductPrice; returns PR_Code1 parsed with Val.
    ''' </summary>
    Public Function FindProductCode1(ByVal ProductID As Long, ByVal invCode As Integer, ByVal YearWork As Integer) As Long
        FindProductCode1 = 0
        Dim SQLStr As String = "SELECT  PR_Code1 FROM  TBL_InvProduct WHERE PR_ID =   " & ProductID & " And InvCode = " & invCode & " And PR_Year = " & YearWork & "   ;  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductCode1 = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_Code1")))
        End If

    End Function


    ''' <summary>
    ''' Matches ProductID against PU_ID and invCode against PU_Type of tbl_Purchase. When no row
    ''' exists the String result is "0", not "", because Return 0 converts the Integer to text.
    ''' </summary>
    Public Function FindPurchaseRefCode(ByVal ProductID As Long, ByVal invCode As Integer) As String
        FindPurchaseRefCode = 0
        Dim SQLStr As String = "SELECT  PU_Desc2 FROM  tbl_Purchase WHERE PU_ID =   " & ProductID & " And PU_Type = " & invCode & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindPurchaseRefCode = ClsPublic.Cnulltrim(mytable.Rows(0)("PU_Desc2"))
        End If

    End Function

    ''' <summary>
    ''' PR_AvgPrice for the same product, InvCode and year key. A fractional value is rounded by the
    ''' Long conversion.
    ''' </summary>
    Public Function FindProductAvgPrice(ByVal ProductID As Long, ByVal invCode As Integer, ByVal YearWork As Integer) As Long
        Dim SQLStr As String = "SELECT  PR_AvgPrice FROM  TBL_InvProduct WHERE PR_ID =   " & ProductID & " And InvCode = " & invCode & " And PR_Year = " & YearWork & "    ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductAvgPrice = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_AvgPrice")))
        End If

    End Function

    ''' <summary>
    ''' Reads PR_Max for the product, InvCode and year key; 0 when absent.
    ''' </summary>
    Public Function FindProductMax(ByVal ProductID As Long, ByVal invCode As Integer, ByVal YearWork As Integer) As Long
        Dim SQLStr As String = "SELECT  PR_Max FROM  TBL_InvProduct WHERE PR_ID =   " & ProductID & " And InvCode = " & invCode & "  And PR_Year = " & YearWork & "   ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductMax = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_Max")))
        End If

    End Function

    ''' <summary>
    ''' Takes Long for invCode and YearWork while its siblings take Integer; Integer callers widen
    ''' implicitly.
    ''' </summary>
    Public Function FindProductMaxPrice(ByVal ProductID As Long, ByVal invCode As Long, ByVal YearWork As Long) As Long
        Dim SQLStr As String = "SELECT  PR_MaxPrice FROM  TBL_InvProduct WHERE PR_ID =   " & ProductID & " And InvCode = " & invCode & "  And PR_Year = " & YearWork & "   ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductMaxPrice = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_MaxPrice")))
        End If

    End Function

    ''' <summary>
    ''' A date shorter than 10 characters after trimming first passes through
    ''' ClsPublic.FarsiCHDateLong; a 10-character date is sent as given. The scalar function
    ''' fn_InvPriceTableGet receives (year, product, date, InvCode, PriceType) in that order, and
    ''' its value is read through the InvPrice alias.
    ''' </summary>
    Public Function FindProductPriceFromInvPriceTable(ByVal ProductID As Long, ByVal invCode As Integer, ByVal YearWork As Integer, ByVal strDate As String, ByVal PriceType As Integer) As Long
        If strDate.Trim.Length < 10 Then strDate = ClsPublic.FarsiCHDateLong(strDate)
        Dim SQLStr As String = "SELECT  [dbo].[fn_InvPriceTableGet]  ( " & YearWork & "   ,  " & ProductID & "   ,  N'" & Replace(strDate, "'", "''") & "'   ,  " & invCode & "   ,  " & PriceType & "      ) AS InvPrice ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductPriceFromInvPriceTable = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("InvPrice")))
        End If

    End Function

    ''' <summary>
    ''' fn_InvGetPriceFromOrder takes (year, InvCode, product, OrderID, In_Price). This order
    ''' differs from fn_InvPriceTableGet above, so keep each call aligned with its own function's
    ''' parameter order.
    ''' </summary>
    Public Function FindInvGetPriceFromOrder(ByVal ProductID As Long, ByVal invCode As Integer, ByVal YearWork As Integer, ByVal OrderID As Long, ByVal In_Price As Long) As Long
        Dim SQLStr As String = "SELECT  [dbo].[fn_InvGetPriceFromOrder]  ( " & YearWork & "   ,  " & invCode & "   ,   " & ProductID & "    ,  " & OrderID & "   ,  " & In_Price & "      ) AS InvPrice ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindInvGetPriceFromOrder = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("InvPrice")))
        End If

    End Function


    ''' <summary>
    ''' PR_MinPrice for the product, InvCode and year key; getPriceFromTable uses it for index 0.
    ''' </summary>
    Public Function FindProductMinPrice(ByVal ProductID As Long, ByVal invCode As Integer, ByVal YearWork As Integer) As Long
        Dim SQLStr As String = "SELECT  PR_MinPrice FROM  TBL_InvProduct WHERE PR_ID =   " & ProductID & " And InvCode = " & invCode & "  And PR_Year = " & YearWork & "   ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductMinPrice = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_MinPrice")))
        End If

    End Function

    ''' <summary>
    ''' Returns the unit description from vw_Product, or "" when the product is absent.
    ''' </summary>
    Public Function FindProductVahed(ByVal ProductID As Long) As String
        FindProductVahed = 0
        Dim SQLStr As String = "SELECT  pr_vahedDesc FROM  vw_Product WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindProductVahed = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("pr_vahedDesc")))
        End If

    End Function

    ''' <summary>
    ''' Returns the numeric pr_vahed code from tbl_Product. CLng throws on non-numeric text, whereas
    ''' the Val-based lookups return 0 in that case.
    ''' </summary>
    Public Function FindProductVahedCode(ByVal ProductID As Long) As Long
        FindProductVahedCode = 0
        Dim SQLStr As String = "SELECT  pr_vahed FROM  tbl_Product WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductVahedCode = CLng(ClsPublic.Cnulltrim(mytable.Rows(0)("pr_vahed")))
        End If

    End Function

    ''' <summary>
    ''' Returns PR_TechDesc, or "" when the product is absent.
    ''' </summary>
    Public Function FindProductTechDesc(ByVal ProductID As Long) As String
        Dim StrReturn As String = ""
        Dim mytable As New DataTable
        Dim sqlString As String = "SELECT PR_TechDesc FROM TBL_Product Where PR_ID = " & ProductID & "  ;"

        mytable = GetDataTable(sqlString)
        If mytable.Rows.Count < 1 Then
            StrReturn = ""
        Else
            StrReturn = ClsPublic.Cnulltrim(mytable.Rows(0)("PR_TechDesc"))
        End If

        Return StrReturn
    End Function

    ''' <summary>
    ''' ProductID 0 returns "" without querying.
    ''' </summary>
    Public Function FindProductPartNo(ByVal ProductID As Long) As String
        FindProductPartNo = ""
        If ProductID = 0 Then Exit Function
        Dim SQLStr As String = "SELECT  Pr_PartNo FROM  TBL_Product WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindProductPartNo = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_PartNo")))
        End If

    End Function

    ''' <summary>
    ''' Returns Pr_Code; ProductID 0 short-circuits to "".
    ''' </summary>
    Public Function FindProductCode(ByVal ProductID As Long) As String
        FindProductCode = ""
        If ProductID = 0 Then Exit Function
        Dim SQLStr As String = "SELECT  Pr_Code FROM  TBL_Product WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindProductCode = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_Code")))
        End If

    End Function

    ''' <summary>
    ''' Reads Pr_Code2 as an Integer through CInt. FindProductPr_Code2 reads the same column as a
    ''' Double through Val.
    ''' </summary>
    Public Function FindProductStatus(ByVal ProductID As Long) As Integer
        If ProductID = 0 Then Return 0
        Dim SQLStr As String = "SELECT  Pr_Code2 FROM  TBL_Product WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            Return CInt(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_Code2")))
        End If

    End Function

    ''' <summary>
    ''' Reverse lookup from part number to PR_ID. Blank or whitespace-only input returns 0 without a
    ''' query. Only that test trims; the value itself is sent as given, with quotes doubled.
    ''' </summary>
    Public Function FindProductPartNoID(ByVal PartNumber As String) As Long
        FindProductPartNoID = 0
        If PartNumber.Trim.Length = 0 Then Return 0
        Dim SQLStr As String = "SELECT  Pr_ID FROM  TBL_Product WHERE Pr_PartNo =   '" & Replace(PartNumber, "'", "''") & "'  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductPartNoID = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_ID")))
        End If

    End Function

    ''' <summary>
    ''' Same reverse lookup keyed on Pr_Code instead of Pr_PartNo.
    ''' </summary>
    Public Function FindProductCodeID(ByVal PartNumber As String) As Long
        FindProductCodeID = 0
        If PartNumber.Trim.Length = 0 Then Return 0
        Dim SQLStr As String = "SELECT  Pr_ID FROM  TBL_Product WHERE Pr_Code =   '" & Replace(PartNumber, "'", "''") & "'  ; "

        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductCodeID = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_ID")))
        End If

    End Function

    ''' <summary>
    ''' Same Pr_Code reverse lookup, but against TBL_ProductFail.
    ''' </summary>
    Public Function FindProductCodeFailID(ByVal PartNumber As String) As Long
        FindProductCodeFailID = 0
        If PartNumber.Trim.Length = 0 Then Return 0
        Dim SQLStr As String = "SELECT  Pr_ID FROM  TBL_ProductFail WHERE Pr_Code =   '" & Replace(PartNumber, "'", "''") & "'  ; "

        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductCodeFailID = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_ID")))
        End If

    End Function

    ''' <summary>
    ''' Selects the tbl_PrModel row for the four ids and converts its PR_ID to Long with CType.
    ''' Returns 0 when the combination has no row.
    ''' </summary>
    Public Function FindModelProductID(ByVal CompanyId As Integer, ByVal GroupID As Integer, ByVal GroupSubID As Integer, ByVal ModelID As Integer) As Long
        FindModelProductID = 0
        Dim SQLStr As String = "SELECT * FROM tbl_PrModel Where GS_ID = " & GroupSubID.ToString & " And  GO_ID  = " & GroupID.ToString & " And CO_ID  = " & CompanyId.ToString & " And   MO_ID  = " & ModelID.ToString & " ;"

        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindModelProductID = CType(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_ID")), Long)
        End If

    End Function

    ''' <summary>
    ''' PR_ID from tbl_PrModelSub for company, model and sub-model; 0 when absent.
    ''' </summary>
    Public Function FindModelSubProductID(ByVal CompanyId As Integer, ByVal ModelID As Integer, ByVal ModelSubID As Integer) As Long
        FindModelSubProductID = 0
        Dim SQLStr As String = "SELECT PR_ID FROM tbl_PrModelSub Where   CO_ID  = " & CompanyId.ToString & " And   MO_ID  = " & ModelID.ToString & " AND  MS_ID  = " & ModelSubID.ToString & "  ;"

        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindModelSubProductID = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_ID")))
        End If

    End Function

    ''' <summary>
    ''' Returns 0 for ProductID 0 or a missing row; otherwise Pr_Code2 parsed with Val as a Double.
    ''' </summary>
    Public Function FindProductPr_Code2(ByVal ProductID As Long) As Double
        FindProductPr_Code2 = 0
        If ProductID = 0 Then Exit Function
        Dim mytable As New DataTable
        mytable = GetDataTable("SELECT Pr_Code2 FROM TBL_Product Where PR_ID = " & ProductID & "  ;")

        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            Return Val(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_Code2")))
        End If

    End Function

    ''' <summary>
    ''' Same pattern as FindProductPr_Code2 for PR_Group.
    ''' </summary>
    Public Function FindProductGroup(ByVal ProductID As Long) As Double
        FindProductGroup = 0
        If ProductID = 0 Then Exit Function
        Dim mytable As New DataTable
        mytable = GetDataTable("SELECT PR_Group FROM TBL_Product Where PR_ID = " & ProductID & "  ;")

        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            Return Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_Group")))
        End If

    End Function

    ''' <summary>
    ''' Same pattern for PR_Weight, keeping any fraction because the result is a Double.
    ''' </summary>
    Public Function FindProductWeight(ByVal ProductID As Long) As Double
        FindProductWeight = 0
        If ProductID = 0 Then Exit Function
        Dim mytable As New DataTable
        mytable = GetDataTable("SELECT PR_Weight FROM TBL_Product Where PR_ID = " & ProductID & "  ;")

        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            Return Val(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_Weight")))
        End If

    End Function

    ''' <summary>
    ''' The full name is CU_FName, two spaces, then CU_lName. A customer with first name "A" and
    ''' last name "B" yields "A  B".
    ''' </summary>
    Public Function FindCustomerName(ByVal CustomerID As Long) As String
        FindCustomerName = ""
        Dim SQLStr As String = "SELECT  CU_LName , CU_FName , CU_AgentCode  FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerName = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_FName")) & "  " & ClsPublic.Cnulltrim(mytable.Rows(0)("CU_lName"))
        End If

    End Function

    ''' <summary>
    ''' Same name format, looked up by CU_MOBILE. If several customers share a mobile, the first row
    ''' returned wins.
    ''' </summary>
    Public Function FindCustomerNameByMobile(ByVal MobileNo As String) As String
        FindCustomerNameByMobile = ""
        Dim SQLStr As String = "SELECT  CU_LName , CU_FName , CU_AgentCode  FROM  tbl_Customer WHERE CU_MOBILE =   '" & Replace(MobileNo, "'", "''") & "'  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerNameByMobile = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_FName")) & "  " & ClsPublic.Cnulltrim(mytable.Rows(0)("CU_lName"))
        End If

    End Function

    ''' <summary>
    ''' Uses sentinel results. A mobile shorter than 8 characters after trimming, such as "1234567",
    ''' returns -3 without a query. An unknown mobile returns -1. Otherwise the result is the CU_ID
    ''' of the first matching row.
    ''' </summary>
    Public Function FindCustomerCodeByMobile(ByVal MobileNo As String) As Long
        FindCustomerCodeByMobile = -2
        If MobileNo.Trim.Length < 8 Then Return -3
        Dim SQLStr As String = "SELECT  CU_ID  FROM  tbl_Customer WHERE CU_MOBILE =   '" & Replace(MobileNo, "'", "''") & "'  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return -1
        Else
            Return Val(ClsPublic.Cnulltrim(mytable.Rows(0)("CU_ID")))
        End If

    End Function

    ''' <summary>
    ''' Looks up tbl_Acs by both CU_ID and ACS_ID, so an ACS_ID under another customer is not found.
    ''' The name is first name, two spaces, last name.
    ''' </summary>
    Public Function FindAcsName(ByVal CustomerID As Long, ByVal AcsID As Long) As String

        Dim SQLStr As String = "SELECT  ACS_LName , ACS_FName  FROM  tbl_Acs WHERE CU_ID =   " & CustomerID & "  And ACS_ID =   " & AcsID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindAcsName = ClsPublic.Cnulltrim(mytable.Rows(0)("ACS_FName")) & "  " & ClsPublic.Cnulltrim(mytable.Rows(0)("ACS_lName"))
        End If

    End Function

    ''' <summary>
    ''' Reads CU_JobCount from tbl_CustomerDetail, or 0 when the customer has no detail row.
    ''' </summary>
    Public Function getCustomerJobCount(ByVal CustomerID As Long) As Long

        Dim JobCount As Integer = 0

        Dim mytable As New DataTable

        mytable = GetDataTable("SELECT  CU_JobCount  FROM  tbl_CustomerDetail WHERE CU_ID =   " & CustomerID & "  ; ")
        If mytable.Rows.Count > 0 Then JobCount = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("CU_JobCount")))

        mytable.Clear()
        mytable = Nothing

        Return JobCount
    End Function

    ''' <summary>
    ''' MasterASC from tbl_CustomerDetail, or "" when absent.
    ''' </summary>
    Public Function FindCustomerMasterASC(ByVal CustomerID As Long) As String
        FindCustomerMasterASC = ""
        Dim SQLStr As String = "SELECT  MasterASC   FROM  tbl_CustomerDetail WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerMasterASC = ClsPublic.Cnulltrim(mytable.Rows(0)("MasterASC"))
        End If

    End Function

    ''' <summary>
    ''' Returns CU_Mail, or "" when the customer is absent.
    ''' </summary>
    Public Function FindCustomerMail(ByVal CustomerID As Long) As String
        FindCustomerMail = ""
        Dim SQLStr As String = "SELECT  CU_Mail   FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerMail = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_Mail"))
        End If

    End Function

    ''' <summary>
    ''' Returns CU_City, or "" when the customer is absent.
    ''' </summary>
    Public Function FindCustomerCity(ByVal CustomerID As Long) As String

        Dim SQLStr As String = "SELECT  CU_City   FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerCity = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_City"))
        End If

    End Function

    ''' <summary>
    ''' The RIGHT OUTER JOIN keeps the customer row even when city or province matches are missing.
    ''' In that case Ostan_NameFA is NULL rather than the row being absent.
    ''' </summary>
    Public Function FindCustomerOstan(ByVal CustomerID As Long) As String

        Dim SQLStr As String = "SELECT      dbo.tbl_Ostan.Ostan_NameFA FROM         dbo.tbl_City LEFT OUTER JOIN  dbo.tbl_Ostan ON dbo.tbl_City.OSTAN_ID = dbo.tbl_Ostan.Ostan_ID RIGHT OUTER JOIN  dbo.tbl_Customer ON dbo.tbl_City.CT_ID = dbo.tbl_Customer.CT_ID WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerOstan = ClsPublic.Cnulltrim(mytable.Rows(0)("Ostan_NameFA"))
        End If

    End Function


    ''' <summary>
    ''' Returns vw_City.CityName for the customer's CT_ID, not a code. The LEFT JOIN keeps the
    ''' customer when no city matches.
    ''' </summary>
    Public Function FindCustomerCityCode(ByVal CustomerID As Long) As String
        FindCustomerCityCode = ""
        Dim SQLStr As String = "SELECT   vw_City.CityName FROM  tbl_Customer LEFT OUTER JOIN vw_City ON tbl_Customer.CT_ID = vw_City.CT_ID WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerCityCode = ClsPublic.Cnulltrim(mytable.Rows(0)("CityName"))
        End If

    End Function


    ''' <summary>
    ''' Returns the customer's CT_ID as a number; 0 when the customer is absent.
    ''' </summary>
    Public Function FindCustomerCityID(ByVal CustomerID As Long) As Long
        Dim SQLStr As String = "SELECT   CT_ID FROM  tbl_Customer   WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindCustomerCityID = Val(ClsPublic.Cnulltrim(mytable.Rows(0)("CT_ID")))
        End If

    End Function


    ''' <summary>
    ''' Returns CU_Address1, or "" when the customer is absent.
    ''' </summary>
    Public Function FindCustomerAddress(ByVal CustomerID As Long) As String
        FindCustomerAddress = ""
        Dim SQLStr As String = "SELECT  CU_Address1   FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerAddress = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_Address1"))
        End If

    End Function

    ''' <summary>
    ''' Returns CU_AgentCode, or "" when the customer is absent.
    ''' </summary>
    Public Function FindCustomerAgentCode(ByVal CustomerID As Long) As String
        FindCustomerAgentCode = ""
        Dim SQLStr As String = "SELECT  CU_AgentCode   FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerAgentCode = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_AgentCode"))
        End If

    End Function

    ''' <summary>
    ''' Reverse of FindCustomerAgentCode. The Cnulltrim result is converted to Long implicitly, and
    ''' 0 means not found.
    ''' </summary>
    Public Function FindCustomerCodeByAgentCode(ByVal AgentCustomer As String) As Long

        Dim SQLStr As String = "SELECT  CU_ID   FROM  tbl_Customer WHERE CU_AgentCode =   '" & Replace(AgentCustomer, "'", "''") & "'  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindCustomerCodeByAgentCode = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_ID"))
        End If

    End Function

    ''' <summary>
    ''' Returns CU_Tel1, or "" when the customer is absent.
    ''' </summary>
    Public Function FindCustomerTel(ByVal CustomerID As Long) As String
        FindCustomerTel = ""
        Dim SQLStr As String = "SELECT  CU_Tel1   FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerTel = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_Tel1"))
        End If

    End Function

    ''' <summary>
    ''' Returns CU_init, converted to Long implicitly; 0 when the customer is absent.
    ''' </summary>
    Public Function FindCustomerMoney(ByVal CustomerID As Long) As Long
        FindCustomerMoney = 0
        Dim SQLStr As String = "SELECT  CU_init   FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindCustomerMoney = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_init"))
        End If

    End Function


    ''' <summary>
    ''' Returns CU_Money, converted to Long implicitly; 0 when the customer is absent.
    ''' </summary>
    Public Function FindCustomerMoneyStatus(ByVal CustomerID As Long) As Long
        FindCustomerMoneyStatus = 0
        Dim SQLStr As String = "SELECT  CU_Money   FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindCustomerMoneyStatus = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_Money"))
        End If

    End Function

    ''' <summary>
    ''' Returns CU_Mobile, or "" when the customer is absent.
    ''' </summary>
    Public Function FindCustomerMobile(ByVal CustomerID As Long) As String
        FindCustomerMobile = ""
        Dim SQLStr As String = "SELECT  CU_Mobile   FROM  tbl_Customer WHERE CU_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerMobile = ClsPublic.Cnulltrim(mytable.Rows(0)("CU_Mobile"))
        End If

    End Function

    ''' <summary>
    ''' Reads CU_Stus from tbl_CustomerDetail through CInt; 0 when no detail row exists.
    ''' </summary>
    Public Function FindCustomerPercent(ByVal CustomersID As Integer) As Integer
        FindCustomerPercent = 0
        Dim SQLStr As String = "SELECT CU_Stus  FROM tbl_CustomerDetail WHERE CU_ID = " & CustomersID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)

        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindCustomerPercent = CInt(ClsPublic.Cnulltrim(mytable.Rows(0)("CU_Stus")))
        End If

    End Function


    ''' <summary>
    ''' Reads the CU_OstanName column of tbl_CustomerDetail.
    ''' </summary>
    Public Function FindCustomerNationalID(ByVal CustomersID As Integer) As String

        Dim SQLStr As String = "SELECT CU_OstanName  FROM tbl_CustomerDetail WHERE CU_ID = " & CustomersID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)

        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerNationalID = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("CU_OstanName")))
        End If

    End Function

    ''' <summary>
    ''' Reads the CU_TELCode column of tbl_CustomerDetail.
    ''' </summary>
    Public Function FindCustomerJavazCode(ByVal CustomersID As Integer) As String

        Dim SQLStr As String = "SELECT CU_TELCode  FROM tbl_CustomerDetail WHERE CU_ID = " & CustomersID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerJavazCode = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("CU_TELCode")))
        End If

    End Function

    ''' <summary>
    ''' Reads the CU_OstanID column of tbl_CustomerDetail, returned as text.
    ''' </summary>
    Public Function FindCustomerPostCode(ByVal CustomersID As Integer) As String

        Dim SQLStr As String = "SELECT CU_OstanID  FROM tbl_CustomerDetail WHERE CU_ID = " & CustomersID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerPostCode = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("CU_OstanID")))
        End If

    End Function

    ''' <summary>
    ''' Returns CU_AcCode from tbl_Customer as text.
    ''' </summary>
    Public Function FindCustomerAccID(ByVal CustomersID As Integer) As String

        Dim SQLStr As String = "SELECT CU_AcCode  FROM tbl_Customer WHERE CU_ID = " & CustomersID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindCustomerAccID = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("CU_AcCode")))
        End If

    End Function


    ''' <summary>
    ''' Calls the scalar function Fn_CustomerCheckAcc. A scalar SELECT with no FROM returns one row,
    ''' so the result comes from the function's value converted to Long.
    ''' </summary>
    Public Function FindMandeHesabCustomer(ByVal CustomerCode As Long) As Long

        Dim Mysql As String = "Select  dbo.Fn_CustomerCheckAcc(" & CustomerCode & ") as  CustomerMoney "
        Dim mydt As New DataTable

        mydt = GetDataTable(Mysql)

        If mydt.Rows.Count < 1 Then
            Return 0
        Else
            Return ClsPublic.Cnulltrim(mydt.Rows(0)("CustomerMoney"))
        End If

    End Function

    ''' <summary>
    ''' A PR_ID below 1 returns "" with no query; otherwise returns MO_DESC from vw_PrModel.
    ''' </summary>
    Public Function FindModelNameByProductID(ByVal PR_ID As Long) As String

        If PR_ID < 1 Then Return ""
        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT MO_DESC FROM vw_PrModel Where PR_ID = " & PR_ID.ToString.Trim & "    ;")

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            Return ClsPublic.Cnulltrim(mydt.Rows(0)("MO_DESC"))
        End If

    End Function
    ''' <summary>
    ''' Same as FindModelNameByProductID but returns MS_DESC.
    ''' </summary>
    Public Function FindModelBomNameByProductID(ByVal PR_ID As Long) As String

        If PR_ID < 1 Then Return ""
        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT MS_DESC FROM vw_PrModel Where PR_ID = " & PR_ID.ToString.Trim & "      ;")

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            Return ClsPublic.Cnulltrim(mydt.Rows(0)("MS_DESC"))
        End If

    End Function

    ''' <summary>
    ''' Fills a ModelSub with the five ids of the product's first vw_PrModel row, or all zeros when
    ''' there is no row. A zero CO_ID in the result therefore signals not found. Unlike its
    ''' neighbours, there is no guard on PR_ID.
    ''' </summary>
    Public Function FindModelBomCodeByProductID(ByVal PR_ID As Long) As ModelSub

        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT CO_ID , MO_ID , MS_ID , Go_ID , GS_ID  FROM vw_PrModel Where PR_ID = " & PR_ID.ToString.Trim & "      ;")

        Dim MyreturnValue As ModelSub

        If mydt.Rows.Count > 0 Then
            MyreturnValue.CO_ID = Val(mydt.Rows(0)("CO_ID"))
            MyreturnValue.MO_ID = Val(mydt.Rows(0)("MO_ID"))
            MyreturnValue.MS_ID = Val(mydt.Rows(0)("MS_ID"))
            MyreturnValue.GO_ID = Val(mydt.Rows(0)("Go_ID"))
            MyreturnValue.GS_ID = Val(mydt.Rows(0)("GS_ID"))
        Else
            MyreturnValue.CO_ID = 0
            MyreturnValue.MO_ID = 0
            MyreturnValue.MS_ID = 0
            MyreturnValue.GO_ID = 0
            MyreturnValue.GS_ID = 0

        End If

        mydt.Clear()
        mydt = Nothing

        Return MyreturnValue

    End Function

    ''' <summary>
    ''' Returns ProductName for the company and model pair. A ModelID below 1 returns "" without a
    ''' query.
    ''' </summary>
    Public Function FindModelName(ByVal CompanyID As Long, ByVal ModelID As Long) As String

        If ModelID < 1 Then Return ""
        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT ProductName FROM vw_PrModel Where MO_ID = " & ModelID.ToString.Trim & "  And CO_ID = " & CompanyID & "   ;")

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            Return ClsPublic.Cnulltrim(mydt.Rows(0)("ProductName"))
        End If

    End Function

    ''' <summary>
    ''' Returns CT_AreaCode for the city. A CityID below 1 returns "" without a query.
    ''' </summary>
    Public Function FindCityAreaCode(ByVal CityID As Long) As String

        If CityID < 1 Then Return ""
        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT CT_AreaCode FROM tbl_City Where CT_ID = " & CityID.ToString.Trim & "   ;")

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            Return ClsPublic.Cnulltrim(mydt.Rows(0)("CT_AreaCode"))
        End If

    End Function

    ''' <summary>
    ''' Returns CityName from vw_City. A CityID below 1 returns "" without a query.
    ''' </summary>
    Public Function FindCityName(ByVal CityID As Long) As String

        If CityID < 1 Then Return ""
        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT CityName FROM vw_City Where CT_ID = " & CityID.ToString.Trim & "   ;")

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            Return ClsPublic.Cnulltrim(mydt.Rows(0)("CityName"))
        End If

    End Function

    Public Function FindEmployName(ByVal EmployID As Long) As String
        FindEmployName = ""
        If EmployID < 1 Then Return ""
        Dim mydt As New DataTable
        ' EM_ID is compared with a quoted N'...' literal, so SQL Server converts types for the
        ' comparison. Only EM_LName is returned.
        mydt = GetDataTable("SELECT EM_LName , EM_FName FROM tbl_Employ Where EM_ID = N'" & EmployID & "'  ;")

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            Return ClsPublic.Cnulltrim(mydt.Rows(0)("EM_LName"))
        End If

    End Function

    ''' <summary>
    ''' When no row exists, Return 0 gives the text "0" rather than "".
    ''' </summary>
    Public Function FindPeopleName(ByVal PeopleID As Long) As String
        FindPeopleName = ""
        If PeopleID < 1 Then Return ""
        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT  EM_Name FROM tbl_People Where EM_ID = N'" & PeopleID & "'  ;")

        If mydt.Rows.Count > 0 Then
            Return CStr(ClsPublic.Cnulltrim(mydt.Rows(0)("EM_Name")))
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Pr_Amount for product, InvCode and year. Val(ProductID) turns the Long into text and back,
    ''' so the guard is equivalent to ProductID = 0.
    ''' </summary>
    Public Function FindProductCount(ByVal ProductID As Long, ByVal InvCode As Integer, ByVal yearWork As Integer) As Long
        FindProductCount = 0
        If Val(ProductID) = 0 Then Exit Function
        Dim mydt As New DataTable

        mydt = GetDataTable("SELECT  Pr_Amount FROM tbl_InvProduct Where PR_ID = " & ProductID & " And invCode = " & InvCode & " And PR_Year = " & yearWork & "  ;")

        If mydt.Rows.Count > 0 Then
            Return Val(ClsPublic.Cnulltrim(mydt.Rows(0)("Pr_Amount")))
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns the found PR_ID itself rather than 1, so a non-zero result both confirms existence
    ''' and echoes the id. Exceptions show a message box and yield 0.
    ''' </summary>
    Public Function isProductInList(ByVal ProductID As Long) As Long
        Try
            If Val(ProductID) = 0 Then Return 0
            Dim mydt As New DataTable

            mydt = GetDataTable("SELECT  Pr_ID FROM tbl_Product Where PR_ID = " & ProductID & "   ;")

            If mydt.Rows.Count > 0 Then
                Return Val(ClsPublic.Cnulltrim(mydt.Rows(0)("Pr_ID")))
            Else
                Return 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 when tbl_InvProduct has a row for the product, InvCode and year, otherwise 0.
    ''' Errors show a box and also return 0.
    ''' </summary>
    Public Function isProductInInv(ByVal ProductID As Long, ByVal InvCode As Integer, ByVal yearWork As Integer) As Long
        Try
            If Val(ProductID) = 0 Then Return 0
            Dim mydt As New DataTable

            mydt = GetDataTable("SELECT  Pr_id FROM tbl_InvProduct Where PR_ID = " & ProductID & " And invCode = " & InvCode & " And PR_Year = " & yearWork & "   ;")

            If mydt.Rows.Count > 0 Then
                Return 1
            Else
                Return 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns InvName for the inventory code, or "".
    ''' </summary>
    Public Function FindInvName(ByVal InvCode As Integer) As String

        Dim mydt As New DataTable

        mydt = GetDataTable("SELECT  InvName FROM tbl_InvNames Where  InvCode = " & InvCode & " ;")

        If mydt.Rows.Count > 0 Then
            Return ClsPublic.Cnulltrim(mydt.Rows(0)("InvName"))
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Returns the CU_ID linked to the inventory code, or 0.
    ''' </summary>
    Public Function FindInvCustomerCode(ByVal InvCode As Integer) As Integer

        Dim mydt As New DataTable

        mydt = GetDataTable("SELECT  CU_ID FROM tbl_InvNames Where  InvCode = " & InvCode & " ;")

        If mydt.Rows.Count > 0 Then
            Return Val(ClsPublic.Cnulltrim(mydt.Rows(0)("CU_ID")))
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns InvType for the inventory code, or 0.
    ''' </summary>
    Public Function FindInvType(ByVal InvCode As Integer) As Integer

        Dim mydt As New DataTable

        mydt = GetDataTable("SELECT  InvType FROM tbl_InvNames Where  InvCode = " & InvCode & " ;")

        If mydt.Rows.Count > 0 Then
            Return Val(ClsPublic.Cnulltrim(mydt.Rows(0)("InvType")))
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Unlike the other Acc lookups, this one has no length check and always queries. The "*" start
    ''' value is replaced on every path, with "" when no row is found.
    ''' </summary>
    Public Function FindAccKolDescription(ByVal KolCode As String) As String
        FindAccKolDescription = "*"

        Dim mydt As New DataTable
        Dim sqlString As String = "Select Ko_Desc From  tbl_AccKolCode Where Ko_ID = '" & Replace(Trim(KolCode), "'", "''") & "' ;"
        mydt = GetDataTable(sqlString)

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            FindAccKolDescription = ClsPublic.Cnulltrim(mydt.Rows(0)("Ko_Desc"))
        End If

    End Function

    ''' <summary>
    ''' Both codes need at least 3 characters after trimming. Shorter input returns "*" without
    ''' querying, while a missing row returns "", so "*" signals bad input and "" signals not found.
    ''' </summary>
    Public Function FindAccMoinDescription(ByVal KolCode As String, ByVal MoinCode As String) As String
        FindAccMoinDescription = "*"
        If Len(Trim(KolCode)) < 3 Then Exit Function
        If Len(Trim(MoinCode)) < 3 Then Exit Function

        Dim mydt As New DataTable
        Dim sqlString As String = "Select Mo_Desc From  tbl_AccMoinCode Where Ko_ID = '" & Replace(Trim(KolCode), "'", "''") & "' And Mo_ID = '" & Replace(Trim(MoinCode), "'", "''") & "' ;"
        mydt = GetDataTable(sqlString)

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            FindAccMoinDescription = ClsPublic.Cnulltrim(mydt.Rows(0)("Mo_Desc"))
        End If

    End Function

    ''' <summary>
    ''' Needs at least 3 characters, although FindAccDescription cuts a 5-character Tafs part.
    ''' </summary>
    Public Function FindAccTafsDescription(ByVal TafsCode As String) As String
        FindAccTafsDescription = "*"
        If Len(Trim(TafsCode)) < 3 Then Exit Function


        Dim mydt As New DataTable
        Dim sqlString As String = "Select Ta_Desc From  tbl_AccTafsCode  Where Ta_ID = '" & Replace(Trim(TafsCode), "'", "''") & "'  ;"
        mydt = GetDataTable(sqlString)

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            FindAccTafsDescription = ClsPublic.Cnulltrim(mydt.Rows(0)("Ta_Desc"))
        End If

    End Function

    ''' <summary>
    ''' Center code lookup on Ta_ID5 with the same 3-character minimum and the same "*" versus ""
    ''' convention.
    ''' </summary>
    Public Function FindAccCenterDescription(ByVal CenterCode As String) As String
        FindAccCenterDescription = "*"
        If Len(Trim(CenterCode)) < 3 Then Exit Function


        Dim mydt As New DataTable
        Dim sqlString As String = "Select Ta_Center From  tbl_AccCenterCode  Where Ta_ID5 = '" & Replace(Trim(CenterCode), "'", "''") & "'  ;"
        mydt = GetDataTable(sqlString)

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            FindAccCenterDescription = ClsPublic.Cnulltrim(mydt.Rows(0)("Ta_Center"))
        End If

    End Function

    ''' <summary>
    ''' Only CenterCode length is checked; ProjectCode is sent even when blank.
    ''' </summary>
    Public Function FindAccProjectDescription(ByVal CenterCode As String, ByVal ProjectCode As String) As String
        FindAccProjectDescription = "*"
        If Len(Trim(CenterCode)) < 3 Then Exit Function


        Dim mydt As New DataTable
        Dim sqlString As String = "Select Ta_Project From  tbl_AccProjectCode  Where Ta_ID5 = '" & Replace(Trim(CenterCode), "'", "''") & "' And Ta_ID6 = '" & Replace(Trim(ProjectCode), "'", "''") & "'   ;"
        mydt = GetDataTable(sqlString)

        If mydt.Rows.Count < 1 Then
            Return ""
        Else
            FindAccProjectDescription = ClsPublic.Cnulltrim(mydt.Rows(0)("Ta_Project"))
        End If

    End Function

    ''' <summary>
    ''' After ClsPublic.CheckDigitRight(AccCode, 17), the code is cut into fixed fields: characters
    ''' 1-3 Kol, 4-6 Moin, 7-11 Tafs, 12-14 Center and 15-17 Project. "11122233333444555" gives
    ''' "111", "222", "33333", "444" and "555". The five descriptions are joined with single spaces,
    ''' so a failed part leaves "*" or an empty slot. Blank input returns "".
    ''' </summary>
    Public Function FindAccDescription(ByVal AccCode As String) As String
        FindAccDescription = ""

        If Len(Trim(AccCode)) < 1 Then Exit Function

        Dim AccKolCode As String
        Dim AccMoinCode As String

        Dim AccTafsCode As String
        Dim AccCenterCode As String

        Dim AccProjectCode As String

        AccCode = ClsPublic.CheckDigitRight(AccCode, 17)
        AccKolCode = Left(AccCode, 3)
        AccMoinCode = Mid(AccCode, 4, 3)
        AccTafsCode = Mid(AccCode, 7, 5)
        AccCenterCode = Mid(AccCode, 12, 3)
        AccProjectCode = Mid(AccCode, 15, 3)

        FindAccDescription = Trim(FindAccKolDescription(AccKolCode)) & " " & Trim(FindAccMoinDescription(AccKolCode, AccMoinCode)) & " " & Trim(FindAccTafsDescription(AccTafsCode)) & " " & Trim(FindAccCenterDescription(AccCenterCode)) & " " & Trim(FindAccProjectDescription(AccCenterCode, AccProjectCode))

    End Function

    ''' <summary>
    ''' Same as FindProductName but reads TBL_ProductFail.
    ''' </summary>
    Public Function FindProductFailName(ByVal ProductID As Long) As String
        FindProductFailName = ""
        Dim SQLStr As String = "SELECT  Pr_Desc FROM  TBL_ProductFail WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindProductFailName = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("PR_DESC")))
        End If

    End Function

    ''' <summary>
    ''' Returns Pr_Price1 from TBL_ProductFail through CLng; 0 when absent.
    ''' </summary>
    Public Function FindProductFailPrice(ByVal ProductID As Long) As Long
        Dim SQLStr As String = "SELECT  Pr_Price1 FROM  TBL_ProductFail WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return 0
        Else
            FindProductFailPrice = CLng(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_Price1")))
        End If

    End Function

    ''' <summary>
    ''' Returns Pr_Time1 from TBL_ProductFail through CLng; 0 when absent.
    ''' </summary>
    Public Function FindProductFailTime(ByVal ProductID As Long) As Long
        Dim SQLStr As String = "SELECT  Pr_Time1 FROM  TBL_ProductFail WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            FindProductFailTime = 0
        Else
            FindProductFailTime = CLng(ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_Time1")))
        End If

    End Function

    ''' <summary>
    ''' Returns Pr_Code from TBL_ProductFail, or "" when absent.
    ''' </summary>
    Public Function FindProductFailCode(ByVal ProductID As Long) As String
        Dim SQLStr As String = "SELECT  Pr_Code FROM  TBL_ProductFail WHERE PR_ID =   " & ProductID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            FindProductFailCode = ""
        Else
            FindProductFailCode = ClsPublic.Cnulltrim(mytable.Rows(0)("Pr_Code"))
        End If

    End Function

    ''' <summary>
    ''' Despite the parameter name, the value is matched against BK_ID. The result is BK_Aname, two
    ''' spaces, then BK_AccNumber.
    ''' </summary>
    Public Function FindBankCustomerName(ByVal CustomerID As Long) As String
        FindBankCustomerName = ""
        Dim SQLStr As String = "SELECT  BK_Aname , BK_AccNumber FROM  tbl_Bank WHERE BK_ID =   " & CustomerID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindBankCustomerName = ClsPublic.Cnulltrim(mytable.Rows(0)("BK_Aname")) & "  " & ClsPublic.Cnulltrim(mytable.Rows(0)("BK_AccNumber"))
        End If

    End Function

    ''' <summary>
    ''' The date is embedded as quoted text with quotes doubled, so it must match the stored text
    ''' exactly. OkText True limits the query to WO_OK = 1 rows. The method returns "" when there is
    ''' no row or when the first row's WO_OK compares equal to True; otherwise it returns WO_Desc.
    ''' </summary>
    Public Function FindWorlListValue(ByVal CustomersID As Integer, ByVal WO_Date As String, Optional ByVal OkText As Boolean = False) As String
        FindWorlListValue = ""

        Dim SQLStr As String
        If OkText = True Then
            SQLStr = "SELECT WO_Desc,WO_OK  FROM TBL_WORKLIST WHERE CU_ID = " & CustomersID & " AND WO_DATE = '" & Replace(WO_Date, "'", "''") & "'  And WO_OK = 1 ; "
        Else
            SQLStr = "SELECT WO_Desc ,WO_OK FROM TBL_WORKLIST WHERE CU_ID = " & CustomersID & " AND WO_DATE = '" & Replace(WO_Date, "'", "''") & "'  ; "
        End If

        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            If ClsPublic.Cnulltrim(mytable.Rows(0)("WO_OK")) = True Then
                Return ""
            Else
                FindWorlListValue = ClsPublic.Cnulltrim(mytable.Rows(0)("WO_Desc"))
            End If
        End If

    End Function

    Public Function ShowBaseList(ByVal GroupID As Long, ByVal BA_ID As Integer, Optional ByVal isText As Boolean = False, Optional ByRef mText As String = "") As Long

    End Function

    ''' <summary>
    ''' Returns BA_AcCode from TBL_Base for a group and row id, or "".
    ''' </summary>
    Public Function FindBaseAccCode(ByVal GroupID As Long, ByVal RowNumber As Integer) As String
        FindBaseAccCode = ""
        Dim SQLStr As String = "SELECT  BA_AcCode FROM  TBL_Base WHERE BA_ID =   " & RowNumber & " And BA_Group = " & GroupID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindBaseAccCode = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("BA_AcCode")))
        End If

    End Function

    ''' <summary>
    ''' Returns BA_Desc from TBL_Base for a group and row id, or "".
    ''' </summary>
    Public Function FindBaseDesc(ByVal GroupID As Long, ByVal RowNumber As Integer) As String
        FindBaseDesc = ""
        Dim SQLStr As String = "SELECT  BA_Desc FROM  TBL_Base WHERE BA_ID =   " & RowNumber & " And BA_Group = " & GroupID & "  ; "
        Dim mytable As New DataTable

        mytable = GetDataTable(SQLStr)
        If mytable.Rows.Count < 1 Then
            Return ""
        Else
            FindBaseDesc = CStr(ClsPublic.Cnulltrim(mytable.Rows(0)("BA_Desc")))
        End If

    End Function


    ''' <summary>
    ''' Returns all rows of a base group except BA_ID 0, ordered by BA_ID. Nothing comes back if the
    ''' query throws.
    ''' </summary>
    Public Function FillBaseDataTableNoZero(ByVal GroupCode As Integer) As DataTable

        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_Base Where BA_Group = " & GroupCode & "  And BA_ID <> 0  Order By BA_ID  ; "
        ObjDatatable = GetDataTable(SQLStr)
        Return ObjDatatable
ErrorHandler:
        Return Nothing
    End Function
    ''' <summary>
    ''' Same as FillBaseDataTableNoZero but keeps the BA_ID 0 row.
    ''' </summary>
    Public Function FillBaseDataTable(ByVal GroupCode As Integer) As DataTable
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_Base Where BA_Group = " & GroupCode & "  Order By BA_ID  ; "
        ObjDatatable = GetDataTable(SQLStr)
        Return ObjDatatable
ErrorHandler:
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the tbl_BaseDetail rows for one group and base id, ordered by BA_IDDetail.
    ''' </summary>
    Public Function FillBaseDetailDataTable(ByVal GroupCode As Integer, ByVal GroupDetail As Integer) As DataTable
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_BaseDetail Where BA_Group = " & GroupCode & " And BA_ID = " & GroupDetail & "   Order By BA_IDDetail  ; "
        ObjDatatable = GetDataTable(SQLStr)
        Return ObjDatatable
ErrorHandler:
        Return Nothing
    End Function


    ''' <summary>
    ''' Binds the whole tbl_Ostan table, showing Ostan_NameFA and giving Ostan_ID as SelectedValue.
    ''' Any exception during the query or binding makes the method return False.
    ''' </summary>
    Public Function FillOstanCobmboByID(ByRef combo As ComboBox) As Boolean
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_Ostan   Order By Ostan_ID  ; "
        ObjDatatable = GetDataTable(SQLStr)
        combo.DataSource = ObjDatatable
        combo.DisplayMember = "Ostan_NameFA"
        combo.ValueMember = "Ostan_ID"
        Return True
ErrorHandler:
        Return False
    End Function


    ''' <summary>
    ''' Binds a base group with BA_DESC shown and BA_ID as the value.
    ''' </summary>
    Public Function FillBaseCobmboByID(ByRef combo As ComboBox, ByVal GroupCode As Integer) As Boolean
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_Base Where BA_Group = " & GroupCode & "  Order By BA_ID  ; "
        ObjDatatable = GetDataTable(SQLStr)
        combo.DataSource = ObjDatatable
        combo.DisplayMember = "BA_DESC"
        combo.ValueMember = "BA_ID"
        Return True
ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Binds detail rows, with BA_IDDetail as the value and BA_DESC shown.
    ''' </summary>
    Public Function FillBaseDetailCobmboByID(ByRef combo As ComboBox, ByVal GroupCode As Integer, ByVal BaseID As Integer) As Boolean
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_Basedetail Where BA_Group = " & GroupCode & "  And BA_ID = " & BaseID & " Order By BA_ID  ; "
        ObjDatatable = GetDataTable(SQLStr)
        combo.DataSource = ObjDatatable
        combo.DisplayMember = "BA_DESC"
        combo.ValueMember = "BA_IDDetail"
        Return True
ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Distinct BA_DescEn values serve as both the display and the value, so SelectedValue is the
    ''' English text itself.
    ''' </summary>
    Public Function FillBaseCobmboByDescEnDistinct(ByRef combo As ComboBox, ByVal GroupCode As Integer) As Boolean
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT Distinct  BA_DescEn   FROM tbl_Base  Where BA_Group = " & GroupCode & "  Order By BA_DescEn  ; "
        ObjDatatable = GetDataTable(SQLStr)
        combo.DataSource = ObjDatatable
        combo.DisplayMember = "BA_DESCEN"
        combo.ValueMember = "BA_DESCEN"
        Return True
ErrorHandler:
        Return False
    End Function


    ''' <summary>
    ''' Builds the display text in SQL from the trimmed BA_DescEn, a fixed run of spaces and the
    ''' trimmed BA_DESC. The alias BA_DESC lets DisplayMember find it, and rows are sorted by
    ''' English description.
    ''' </summary>
    Public Function FillBaseCobmboByID2(ByRef combo As ComboBox, ByVal GroupCode As Integer) As Boolean
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT BA_ID, ltrim(rtrim(BA_DescEn)) + '                                                '  + ltrim(rTrim(BA_DESC)) As BA_DESC  FROM tbl_Base Where BA_Group = " & GroupCode & "  Order By BA_DescEn  ; "
        ObjDatatable = GetDataTable(SQLStr)
        combo.DataSource = ObjDatatable
        combo.DisplayMember = "BA_DESC"
        combo.ValueMember = "BA_ID"
        Return True
ErrorHandler:
        Return False
    End Function
    ''' <summary>
    ''' Same binding as FillBaseCobmboByID, but for a DataGridView combo column.
    ''' </summary>
    Public Function FillBaseComboBoxColumn(ByRef combo As DataGridViewComboBoxColumn, ByVal GroupCode As Integer) As Boolean
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_Base Where BA_Group = " & GroupCode & "  Order By BA_ID  ; "
        ObjDatatable = GetDataTable(SQLStr)
        combo.DataSource = ObjDatatable
        combo.DisplayMember = "BA_DESC"
        combo.ValueMember = "BA_ID"
        Return True
ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Grid column variant whose value is BA_AcCode rather than BA_ID.
    ''' </summary>
    Public Function FillBaseComboBoxColumnByAccCode(ByRef combo As DataGridViewComboBoxColumn, ByVal GroupCode As Integer) As Boolean
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_Base Where BA_Group = " & GroupCode & "  Order By BA_ID  ; "
        ObjDatatable = GetDataTable(SQLStr)
        combo.DataSource = ObjDatatable
        combo.DisplayMember = "BA_DESC"
        combo.ValueMember = "BA_AcCode"
        Return True
ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Returns the trimmed BA_Desc, or "" when the row is missing or the query throws.
    ''' </summary>
    Public Function getBasedescByID(ByVal GroupCode As Integer, ByVal BA_ID As Integer) As String

        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT BA_Desc FROM tbl_Base Where BA_Group = " & GroupCode & " And BA_ID = " & BA_ID & "   Order By BA_ID  ; "
        getBasedescByID = ""

        ObjDatatable = GetDataTable(SQLStr)

        If ObjDatatable.Rows.Count > 0 Then
            getBasedescByID = ObjDatatable.Rows(0)("BA_Desc").ToString.Trim
        End If

        Exit Function
ErrorHandler:
        Return ""
    End Function


    ''' <summary>
    ''' Combo box variant whose value is BA_AcCode.
    ''' </summary>
    Public Function FillBaseCobmboByAccCode(ByRef combo As ComboBox, ByVal GroupCode As Integer) As Boolean
        On Error GoTo ErrorHandler

        Dim ObjDatatable As New DataTable
        Dim SQLStr As String = "SELECT * FROM tbl_Base Where BA_Group = " & GroupCode & "  Order By BA_ID  ; "
        ObjDatatable = GetDataTable(SQLStr)
        combo.DataSource = ObjDatatable
        combo.DisplayMember = "BA_DESC"
        combo.ValueMember = "BA_AcCode"
        Return True
ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' True when vw_UserAccess has any row for the user and form. The user id is quoted with quotes
    ''' doubled.
    ''' </summary>
    Public Function CheckUserAccessFrom(ByVal UserID As String, ByVal FormCode As Integer) As Boolean

        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT ParentID FROM vw_UserAccess Where  UserId = '" & Replace(UserID.ToString.Trim, "'", "''") & "' And FormID = " & FormCode & "    ; ")

        If mydt.Rows.Count > 0 Then Return True
        Return False

    End Function

    ''' <summary>
    ''' Returns the form's IconID. With no row the result keeps the Integer default, 0.
    ''' </summary>
    Public Function GetFromIconID(ByVal FormCode As Integer) As Integer
        Dim mydt As New DataTable
        mydt = GetDataTable("SELECT  IconID FROM tbl_Forms Where    FormID = " & FormCode & "    ; ")

        If mydt.Rows.Count > 0 Then
            GetFromIconID = mydt.Rows(0)("IconID")
        End If

        mydt.Clear()
        mydt = Nothing
    End Function


    ''' <summary>
    ''' Reads one tbl_Forms column chosen by FormType; "" when the form is missing.
    ''' </summary>
    Public Function GetFromName(ByVal FormCode As Integer, ByVal FormType As FormType) As String
        Dim mydt As New DataTable
        GetFromName = ""
        mydt = GetDataTable("SELECT  * FROM tbl_Forms Where    FormID = " & FormCode & "    ; ")

        If mydt.Rows.Count > 0 Then
            Select Case FormType
                Case FormType.EnglishName
                    GetFromName = mydt.Rows(0)("EnglishName")
                Case FormType.FarsiName
                    GetFromName = mydt.Rows(0)("FarsiName")
                Case FormType.FormName
                    GetFromName = mydt.Rows(0)("FormName")
                Case FormType.FromDesc
                    GetFromName = mydt.Rows(0)("FromDesc")
            End Select
        End If

        mydt.Clear()
        mydt = Nothing
    End Function

    ''' <summary>
    ''' Column selectors for GetFromName. FormName is 0, which is also the default value of an unset
    ''' FormType variable.
    ''' </summary>
    Public Enum FormType
        FarsiName = 1
        EnglishName = 2
        FormName = 0
        FromDesc = 3
    End Enum


    ''' <summary>
    ''' Access is granted by default: a matching tbl_UsersAccessFrom row turns the result to False.
    ''' Rows in that table therefore record withheld detail permissions, not granted ones.
    ''' </summary>
    Public Function GetFromDetailAccess(ByVal FormCode As Integer, ByVal UserCode As Long, ByVal FrormDetail As Integer) As Boolean

        Dim mydt As New DataTable

        GetFromDetailAccess = True

        mydt = GetDataTable("SELECT  * FROM tbl_UsersAccessFrom Where    FormID = " & FormCode & "  And UserCode = " & UserCode & "  And FormDetail = " & FrormDetail & "   ; ")

        If mydt.Rows.Count > 0 Then GetFromDetailAccess = False

        mydt.Clear()
    End Function

    ''' <summary>
    ''' Inserts such a blocking row without checking first whether one already exists.
    ''' </summary>
    Public Function AddToDetailAccess(ByVal FormCode As Integer, ByVal UserCode As Long, ByVal FormDetail As Integer, ByVal LastUserCode As Long) As Boolean

        Return ExecuteSQL("Insert Into tbl_UsersAccessFrom (FormID, UserCode ,FormDetail , LastUserCode)  Values ( " & FormCode & "  , " & UserCode & "  , " & FormDetail & "  , " & LastUserCode & "   ) ; ")

    End Function

    ''' <summary>
    ''' Deletes every matching row, so repeated inserts for the same keys are all removed together.
    ''' </summary>
    Public Function RemoveFromDetailAccess(ByVal FormCode As Integer, ByVal UserCode As Long, ByVal FrormDetail As Integer) As Boolean
        Return ExecuteSQL("Delete FROM tbl_UsersAccessFrom Where    FormID = " & FormCode & "  And UserCode = " & UserCode & "  And FormDetail = " & FrormDetail & "   ; ")
    End Function

    ''' <summary>
    ''' Clears all detail rows for the form and user, restoring every detail to the default of
    ''' allowed.
    ''' </summary>
    Public Function RemoveFromDetailAccessAll(ByVal FormCode As Integer, ByVal UserCode As Long) As Boolean
        Return ExecuteSQL("Delete FROM tbl_UsersAccessFrom Where    FormID = " & FormCode & "  And UserCode = " & UserCode & "   ; ")
    End Function

    ''' <summary>
    ''' The five ids that FindModelBomCodeByProductID copies from vw_PrModel. As a structure it is
    ''' returned by value, so callers get their own copy.
    ''' </summary>
    Public Structure ModelSub
        Dim CO_ID As Long
        Dim MO_ID As Long
        Dim MS_ID As Long
        Dim GO_ID As Long
        Dim GS_ID As Long
    End Structure


End Class
