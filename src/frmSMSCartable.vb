' Runs a Windows Forms console that sends queued SMS rows and stores incoming ones, either through
' GSM modems driven by the GsmComm library or through one of many web-service providers reached
' through clsSMS. Settings come from an INI file beside the executable, or from the registry when
' that file is absent, with values passed through DecryptData. They are held in form-wide fields
' that FillData and ReadDataFromGsm overwrite. Start enables Timer1, whose ticks run ProccessSMS,
' and Pause stops it; the enabled state of btnSend and btnPause is the running flag that the timer
' and the modem routines test. Three grids split the vw_SMS view by SMS_Status: 0 for drafts, 1 to
' 9 for sent and 10 and above for received.
Imports System.Threading

Friend Class frmSMSCartable
    Inherits System.Windows.Forms.Form

#Region "SMS Parameters    SMS پارامتریهای"
    ''' <summary>
    ''' Helper instance that carries this form's send, receive, list insert and deactivation calls;
    ''' MessageReceived builds a separate instance for receipt status changes.
    ''' </summary>
    Dim clsSMS As New clsSMS
    ''' <summary>
    ''' SQL fragment appended to the received-message queries and the report export; btnFilter_Click
    ''' and btnReports_Click set it to a date range or back to empty.
    ''' </summary>
    Dim strDateSQL As String = ""
    ''' <summary>
    ''' Tick counter that ProccessSMS cycles through 0 to 11; some providers poll extra endpoints
    ''' only on ticks where this value divides evenly.
    ''' </summary>
    Dim MyCout As Integer = 0
    ''' <summary>
    ''' Connection string rebuilt by FillData and ReadDataFromGsm from the server, database, user
    ''' and password settings; only the SenderType 0 branch passes it on.
    ''' </summary>
    Dim strSQL As String = ""
#End Region

#Region "Special reference Parameters   پارامتروهای خاص جهت اتصال به مودم و لینوکس"
    Const MAX_PATH As Short = 260
    Dim ShowReference As Boolean
    Dim OLE32 As String = "Kernel32"
    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer
#End Region

#Region "Variables "
    Public ConnectType As Integer = 0
    Dim pdu As New GsmComm.PduConverter.SmsSubmitPdu
    Dim alert As Boolean = False
    Dim unicode As Boolean = True
    Dim dcs As Byte
    ''' <summary>
    ''' Eleven modem slots, indexes 0 to 10. Form1_Load and btnSend_Click fill every slot,
    ''' ProccessSMS and btnPause_Click walk 0 to 9, and Timer3_Tick walks all eleven.
    ''' </summary>
    Dim comm(10) As GsmComm.GsmCommunication.GsmCommMain
    ''' <summary>
    ''' These initialisers read each setting once, when the form is built; FillData and
    ''' ReadDataFromGsm overwrite every one of them later, so they are only starting values.
    ''' </summary>
    Dim UserNameTextBox As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\UserName", "5.0", ""))
    Dim PasswordTextBox As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\PasswordName", "5.0", ""))
    Dim DatabaseTextBox As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\dbName", "5.0", ""))
    Dim ServerTextBox As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\serverName", "5.0", ""))
    Dim SmsUserTextBox As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\SmsUser", "5.0", ""))
    Dim cboBaudRate As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\Speed", "5.0", ""))
    Dim cboTimeout As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\Time", "5.0", ""))
    Dim comboDevice As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\Device", "5.0", ""))
    ''' <summary>
    ''' Chooses the provider branch in ProccessSMS; Val yields 0 for text that does not begin with a
    ''' number.
    ''' </summary>
    Dim SenderType As Integer = Val(DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\SenderType", "5.0", 0)))
    Dim StorageDevice As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\Storage", "5.0", ""))
    ''' <summary>
    ''' Written by ReadDataFromGsm for each slot; only the value 1 lets that slot get a connection
    ''' object.
    ''' </summary>
    Dim StatusIndex As Integer = 0
    ''' <summary>
    ''' Base-config values read at construction; isResponseSerial and isResponseSerialDesc are
    ''' passed into the receive calls of several providers in ProccessSMS.
    ''' </summary>
    Dim isResponse As Boolean = ClsPublic.FillBaseConfig(7, 1, 0, clsPublics.baseConfigEnum.BC_Check)
    Dim isResponseDesc As String = ClsPublic.FillBaseConfig(7, 1, 0, clsPublics.baseConfigEnum.BC_Desc)
    Dim isResponseSerial As Boolean = ClsPublic.FillBaseConfig(7, 2, 0, clsPublics.baseConfigEnum.BC_Check)
    Dim isResponseSerialDesc As String = ClsPublic.FillBaseConfig(7, 2, 0, clsPublics.baseConfigEnum.BC_Desc)

#End Region

    Private Sub SetDefaultLogFile()
        Space(260)
    End Sub

    Private Sub buttonReceiveOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        FrmSMSRecvConfig.Show()

    End Sub

    Private Sub buttonSendOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Call frmSMSMSendConfig.Show()

    End Sub

    ''' <summary>
    ''' End terminates the whole process, so disposing the form also stops the timer loop and drops
    ''' any open modem ports without closing them.
    ''' </summary>
    Private Sub frmSMSCartable_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        End
    End Sub
    Private Sub frmSMSCartable_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        End
    End Sub

    ''' <summary>
    ''' Order matters: the access check, the grids, fresh modem slots, then settings. FillData must
    ''' run after the slots exist, because a TurnOn value of 1 makes it call btnPause_Click and
    ''' btnSend_Click, which read and replace those slots.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        If ClsGenrals.CheckUserAccessFrom(PUBUser.UserID, 147) = False Then MsgBox("شما در سیستم نیلوفر به این فرم دسترسی ندارید", MsgBoxStyle.Critical) : Me.Close()

        FillGrid()
        ' Every slot starts as a closed connection object, so ReadDataFromGsm can test IsOpen on
        ' each one, also when FillData starts the service at load.
        For i As Integer = 0 To 10
            comm(i) = New GsmComm.GsmCommunication.GsmCommMain()
        Next
        FillData()
        ShowReference = False

        SetDefaultLogFile()

    End Sub

    Public Function GetResult(ByRef bSend As Boolean) As Integer


    End Function

    Public Function FileExists(ByRef sFileName As String) As Boolean

        ' True only when the name is non-empty and Dir finds a match for it; And evaluates both
        ' sides, so Dir is called even for an empty name.
        FileExists = Len(Dir(sFileName)) <> 0 And Len(sFileName) <> 0

    End Function

    Private Sub buttonView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


    End Sub

    Private Sub urlCompany_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim winst As Int32

        winst = Shell("explorer http://www.vendorportal.example")



    End Sub

#Region "Fill Grid"
    ''' <summary>
    ''' Reloads all three grids from vw_SMS. Each query takes the newest 500 rows by SMS_ID, and the
    ''' SMS_Status ranges do not overlap: 0 goes to draft, 1 to 9 to sent, and 10 or more to
    ''' received.
    ''' </summary>
    Private Sub FillGrid()
        Dim dt As New DataTable
        Dim dtRecive As New DataTable
        Dim dtSend As New DataTable

        dt = clsDATA.GetDataTable("SELECT TOP 500 SMS_ID,SMS_Number,SMS_DESC ,SMS_Date  ,CustomerName,StatusDesc , LastStatus , SMS_LINE , LineDesc  , SMS_SendDate FROM vw_SMS Where SMS_Status = 0    Order By SMS_ID DESC ;")
        DataGridViewDraft.DataSource = dt

        dtSend = clsDATA.GetDataTable("SELECT TOP 500 SMS_ID,SMS_Number,SMS_DESC ,SMS_Date  ,CustomerName,StatusDesc , SMS_FLAG  , LastStatus , SMS_LINE , LineDesc , SMS_SendDate   FROM vw_SMS Where SMS_Status <> 0   And  SMS_Status < 10       Order By SMS_ID desc  ;")
        DataGridViewSend.DataSource = dtSend

        ' Only this query appends strDateSQL, so the date filter narrows the received grid and
        ' leaves the draft and sent grids unchanged.
        dtRecive = clsDATA.GetDataTable("SELECT TOP 500 SMS_ID,SMS_Number,SMS_DESC ,SMS_Date  ,CustomerName,StatusDesc , LastStatus  , SMS_LINE , LineDesc , SMS_SendDate   FROM vw_SMS Where SMS_Status > 9  " & strDateSQL & "   Order By SMS_ID desc ;")
        DataGridViewRecive.DataSource = dtRecive

    End Sub
#End Region

#Region "Timer1"
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProccessSMS()
    End Sub

    Private Function ProccessSMS() As Boolean
        ' The timer keeps running only while btnPause is enabled, that is, between Start and
        ' Pause. This is evaluated on every tick, so a pause also takes effect on the next tick.
        Timer1.Enabled = btnPause.Enabled
        Try

            ' Counts 1, 2, up to 11, then goes back to 0, giving a cycle of 12 ticks. For example,
            ' the value is 0 on the tick after 11.
            If MyCout > 10 Then
                MyCout = 0
            Else
                MyCout += 1
            End If

            ' btnSend is disabled only while the service runs, so ticks that arrive after Pause or
            ' after a modem error do nothing here.
            If btnSend.Enabled = False Then
                ' Modem mode works through slots 0 to 9 in turn: it sends that line's queued rows,
                ' waits, then stores and deletes what the modem holds.
                If RadioButton1.Checked = True Then
                    For i As Integer = 0 To 9
                        ' True for a slot that is already open, or for one whose stored
                        ' StatusIndex is 1, in which case the slot has just been given a new,
                        ' closed connection. A false result skips the slot for this tick.
                        If ReadDataFromGsm(comm(i), i) Then

                            Application.DoEvents()
                            sendSms(comm(i), i)
                            Application.DoEvents()
                            ' Sleep blocks the UI thread for 2 seconds between sending and reading
                            ' the inbox; the DoEvents calls around it let pending window messages
                            ' run between steps.
                            Thread.Sleep(2000)
                            Application.DoEvents()
                            MessageReceived(comm(i), i)
                            Application.DoEvents()

                        End If
                    Next
                Else
                    ' Each branch generally sends the queued rows, then fetches incoming messages,
                    ' then delivery reports, writing every result to the log. A SenderType that
                    ' matches no case, such as 6, sends nothing, but FillGrid below still runs.
                    Select Case SenderType
                        Case 0
                            ' Only this branch uses strSQL, the connection string built from the
                            ' server and database settings, together with SmsUser as a number.
                            Output(clsSMS.sendSmsFromListBySqlWeb(strSQL, CInt(Val(SmsUserTextBox)), PUBUser.User_CompanyCode))
                        Case 1
                            Output("Connect SMS Server ..." & Now.ToString())
                            Output(clsSMS.sendSmsFromListBySqlWebService1000(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFrom1000(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Output(clsSMS.ReciveMsgDeliveryFrom1000(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))
                            Output("Wait for Connect Again ..." & Now.ToString())
                        Case 2
                            Output(clsSMS.sendSmsFromListBySqlWebService2000(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFrom2000(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Output(clsSMS.ReciveMsgDeliveryFrom2000(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID))
                        Case 3
                            Output(clsSMS.sendSmsFromListBySqlWebService3000Parsa(UserNameTextBox, PasswordTextBox, SmsUserTextBox, DatabaseTextBox, "test1"))
                            Application.DoEvents()

                            ' With MyCout cycling 0 to 11, this runs when it is 0 or 8, so on 2 of
                            ' every 12 ticks; sending still runs on every tick.
                            If MyCout Mod 8 = 0 Then
                                Output(clsSMS.ReciveMsgDeliveryFrom3000(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))
                                Application.DoEvents()
                                Output(clsSMS.ReciveMsgFrom3000(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc, DatabaseTextBox))
                                Application.DoEvents()
                                Threading.Thread.Sleep(1000)
                            End If
                        Case 4
                            Output(clsSMS.sendSmsFromListBySqlWebService3000Magfa(UserNameTextBox, PasswordTextBox, ServerTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFrom3000Magfa(UserNameTextBox, PasswordTextBox, ServerTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFrom3000Magfa(UserNameTextBox, PasswordTextBox, ServerTextBox, 0, PUBUser.User_CustomerID))
                        Case 5
                            Output(clsSMS.sendSmsFromListBySqlWebService3000Kasra(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                        Case 7
                            'Iran Payamak
                            Output(clsSMS.sendSmsFromListBySqlWebService1000IranPayamak(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFrom1000IranPayamak(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFrom1000IranPayamak(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))
                        Case 8
                            Output(clsSMS.sendSmsFromListBySqlWebService3000Negin(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFrom3000Negins(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()
                        Case 9
                            Output(clsSMS.sendSmsFromListBySqlWebService3000Ahra(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFrom3000Ahra(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFrom3000Ahra(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID))
                        Case 10
                            Output(clsSMS.sendSmsFromListBySqlWebServiceTellSms(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                        Case 11
                            Output(clsSMS.sendSmsFromListBySqlWebServiceSorenaSMS(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                        Case 12
                            ' Here the database setting is passed through Val as a number rather
                            ' than as text.
                            Output(clsSMS.sendSmsFromListBySqlWebServiceMelli(UserNameTextBox, PasswordTextBox, SmsUserTextBox, Val(DatabaseTextBox)))
                            Application.DoEvents()

                            Output(clsSMS.ReciveMsgFromMelli(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))


                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFromMelli())
                            Output(clsSMS.getCreaditgFromMelli(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                        Case 13
                            Output(clsSMS.sendSmsFromListBySqlWebServicePayamakAria(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFromAriaPayamak(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))


                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFromMelli())
                            Output(clsSMS.getCreaditgFromMelli(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                        Case 14
                            Output(clsSMS.sendSmsFromListBySqlWebServiceParaPayamak(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFromParaPayamak(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))

                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFromParaPayamak(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Output(clsSMS.getCreaditgFromParaPaymak(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                        Case 15
                            Output(clsSMS.sendSmsGreenLand(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveGreenLand(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()

                        Case 16 ' Toba
                            ' The database setting replaces SmsUser as the sender value when its
                            ' trimmed length exceeds 3 characters. For example, a database value
                            ' of "12" falls back to SmsUser, while "30001234" is used as given.
                            Output(clsSMS.sendSmsFromListBySqlWebServiceToba(UserNameTextBox, PasswordTextBox, IIf(DatabaseTextBox.Trim.Length > 3, DatabaseTextBox, SmsUserTextBox)))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFromToba(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()

                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFromToba(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))


                        Case 17 ' Mehrafza نیک اندیشان عصر ارتباطات پیشرو
                            Output(clsSMS.sendSmsFromListBySqlWebServiceMehrafza(UserNameTextBox, PasswordTextBox, IIf(DatabaseTextBox.Trim.Length > 3, DatabaseTextBox, SmsUserTextBox)))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFromMehrafzar(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()

                        Case 18
                            Output(clsSMS.sendSmsFromListBySqlWebServiceAsanak(UserNameTextBox, PasswordTextBox, IIf(DatabaseTextBox.Trim.Length > 3, DatabaseTextBox, SmsUserTextBox)))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFromAsanak(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()

                        Case 19
                            Output(clsSMS.sendSmsFromListByKavenegar(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFromKaveNegar(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.getStatusFromKaveNegar(UserNameTextBox, PasswordTextBox))
                        Case 20
                            Output(clsSMS.sendSmsFromListByKavenegarByAPI(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFromKaveNegar(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.getStatusFromKaveNegar(UserNameTextBox, PasswordTextBox))

                        Case 21 ' Rahyab Bulk
                            Output(clsSMS.sendSmsRahyabBulk(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgFromRahyabBulk(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFromRahyabBulk(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))
                        Case 22
                            Output(clsSMS.SendSmsPayamSMS(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgPayamSMS(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliverygPayamSMS(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))

                        Case 23  ' 98 Group
                            Output(clsSMS.sendSmsFromListBySqlWebService98(UserNameTextBox, PasswordTextBox, IIf(DatabaseTextBox.Trim.Length > 3, DatabaseTextBox, SmsUserTextBox)))
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                        Case 24
                            Output(clsSMS.sendSmsFromListByRadcom(UserNameTextBox, PasswordTextBox, SmsUserTextBox, DatabaseTextBox))
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgDeliveryFromRadcom(UserNameTextBox, PasswordTextBox))
                            Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            Output(clsSMS.ReciveMsgcreditFromRadcom(UserNameTextBox, PasswordTextBox))

                        Case 25 ' Rahyab
                            Output(clsSMS.sendSmsONLINE(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Threading.Thread.Sleep(1000)
                            Output(clsSMS.ReciveMsgDeliveryFromRahyabAccount(UserNameTextBox, PasswordTextBox))
                            Threading.Thread.Sleep(1000)

                            Output(clsSMS.ReciveMsgFromRahyabAccount(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, False, ""))

                        Case 26
                            Output(clsSMS.sendSmsFromListBySqlWebServiceArmaghan(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Output(clsSMS.getMessageReciveFromArghavan(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc, DatabaseTextBox))
                            Threading.Thread.Sleep(1000)
                            ' MyCout is 0, 5 or 10 on 3 of every 12 ticks, so the state query runs
                            ' only on those ticks.
                            If MyCout Mod 5 = 0 Then Output(clsSMS.getMessageStateFromArghavan(UserNameTextBox, PasswordTextBox))

                        Case 27 ' AFE

                            Output(clsSMS.sendSmsAFE(UserNameTextBox, PasswordTextBox, SmsUserTextBox))
                            Application.DoEvents()
                            Threading.Thread.Sleep(1000)
                            Output(clsSMS.getMessageReciveFromAFE(UserNameTextBox, PasswordTextBox, SmsUserTextBox, PUBUser.User_CustomerID, isResponseSerial, isResponseSerialDesc, DatabaseTextBox))
                            Threading.Thread.Sleep(1000)
                            Output(clsSMS.GetRemainingCreditAFE(UserNameTextBox, PasswordTextBox))



                    End Select

                    ' The web branches refresh the grids once per tick here; in modem mode sendSms
                    ' refreshes them after each slot instead.
                    FillGrid()
                End If
                Application.DoEvents()
            End If
        Catch ex As Exception
            Application.DoEvents()
            ' Any exception is only logged. The timer state set at the top of the method stays, so
            ' the next tick tries again.
            Output(ex.Message.ToString)
        End Try

    End Function


#End Region


    Private Sub btnTestSms_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim connection As GsmComm.GsmCommunication.GsmCommMain
        Cursor.Current = Cursors.WaitCursor
        ' Builds a throwaway connection from the stored port, baud rate and timeout. Val turns
        ' non-numeric settings into 0, and the connection is closed again before the method
        ' returns.
        connection = New GsmComm.GsmCommunication.GsmCommMain(Val(comboDevice), Val(cboBaudRate), Val(cboTimeout))
        Try
            connection.Open()
            ' The user can retry until the phone answers; Cancel closes the port and returns
            ' without showing the success message.
            While Not connection.IsConnected()
                Cursor.Current = Cursors.Default
                If MessageBox.Show(Me, "No phone connected.", "Connection setup", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Cancel Then
                    connection.Close()
                    Return
                End If
                Cursor.Current = Cursors.WaitCursor
            End While
            connection.Close()
        Catch ex As Exception
            MessageBox.Show(Me, "Connection error: " & ex.Message, "Connection setup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End Try
        MessageBox.Show(Me, "Successfully connected to the phone.", "Connection setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#Region "btnSend_Click"
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Output("Start Service..." & Now.ToString())
        If RadioButton1.Checked = True Then
            ' In modem mode all eleven slots get new, closed connection objects. Ports still open
            ' in the old objects are closed first, so the new ones can open them.
            For i As Integer = 0 To 10
                If comm(i) IsNot Nothing AndAlso comm(i).IsOpen() Then comm(i).Close()
                comm(i) = New GsmComm.GsmCommunication.GsmCommMain()
            Next
        End If

        ' These two flags are what ProccessSMS, sendSms and ReciveSms test to decide whether the
        ' service is running. btnPause enabled also keeps Timer1 re-enabling itself.
        btnSend.Enabled = False
        btnPause.Enabled = True
        Application.DoEvents()
        Timer1.Enabled = True
        ' Runs one round at once, so the first send does not wait for the first timer interval.
        ProccessSMS()

    End Sub
#End Region

    Private Sub Output(ByVal text As String, ByVal ParamArray args() As Object)
        ' Formats with String.Format and then hands the result to the single-string overload; a
        ' call with only a string binds to that overload directly.
        Dim sText As String = String.Format(text, args)
        Output(sText)
    End Sub

    Private Sub Output(ByVal text As String)
        ' Blank or whitespace-only text is dropped, so calls like Output("") add nothing to the
        ' log.
        If text.Trim.Length < 1 Then
            Exit Sub
        End If

        ' Once the list holds more than 1000 entries, 500 RemoveAt calls shorten it by 500 before
        ' the new line goes in.
        If ListBox1.Items.Count > 1000 Then

            For i As Integer = 1 To 500
                ListBox1.Items.RemoveAt(i)
            Next
        End If
        ' Add returns the new item's index; selecting it scrolls the list box to the latest entry.
        ListBox1.SelectedIndex = ListBox1.Items.Add(text)
    End Sub

    Private Delegate Sub SetTextCallback(ByVal text As String)

    Private Sub sendSms(ByVal comm As GsmComm.GsmCommunication.GsmCommMain, ByVal LineNumber As Integer)
        On Error GoTo ErrHand
        ' Does nothing once the service is stopped. A closed port is opened here, so slots freshly
        ' created by ReadDataFromGsm get opened on first use.
        If btnSend.Enabled = True Then Exit Sub
        If Not comm.IsOpen Then comm.Open()
        ' Sends the queued rows assigned to this line number through the modem and logs the text
        ' that the call returns.
        Output(clsSMS.sendSmsFromListByGsmModem(comm, False, True, LineNumber))
        Cursor.Current = Cursors.Default
        FillGrid()

        Exit Sub
' On error the port is closed and btnSend is enabled again. Later ticks then skip all sending
' until Start is pressed, although Timer1 keeps ticking because btnPause stays enabled.
ErrHand:
        Output(Err.Description)
        comm.Close()
        Cursor.Current = Cursors.Default
        btnSend.Enabled = True
        btnPause.Enabled = True
        FillGrid()

    End Sub

#Region "ReceiveSMS"
    Private Sub ReciveSms(ByVal comm As GsmComm.GsmCommunication.GsmCommMain)

        On Error GoTo ErrHand
        If btnSend.Enabled = True Then Exit Sub

        ' This test uses IsConnected rather than the IsOpen used by sendSms and MessageReceived.
        If Not comm.IsConnected Then comm.Open()
        clsSMS.ReciveSmsFromListByGsmModem(comm, False, True)
        ' Having extra arguments, this call goes through the formatting overload and logs "Message
        ' 1 of 1 sent.".
        Output("Message {0} of {1} sent.", 1, 1)
        Output("")

        Cursor.Current = Cursors.Default
        FillGrid()
        Exit Sub
ErrHand:
        Output(Err.Description)
        comm.Close()
        Cursor.Current = Cursors.Default
        btnSend.Enabled = True
        btnPause.Enabled = True
        FillGrid()

    End Sub
#End Region

#Region "Button Click Event"
    ''' <summary>
    ''' Stops the loop first and makes Start available again, then closes the open modem ports, so
    ''' the next Start opens them anew.
    ''' </summary>
    Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click
        btnPause.Enabled = False
        Timer1.Enabled = False
        btnSend.Enabled = True
        If RadioButton1.Checked = True Then


            For i As Integer = 0 To 9
                ' ReadDataFromGsm returns True at once for an open slot. For a closed slot it
                ' reloads that slot's settings into the shared fields and may replace it with a
                ' new, unconnected object, which the IsConnected test then leaves alone.
                If ReadDataFromGsm(comm(i), i) Then


                    If comm(i).IsConnected Then comm(i).Close()


                End If
            Next

        End If
        Output("Stop Service..." & Now.ToString())

    End Sub

    ''' <summary>
    ''' The dialog is modal, so the grids are refreshed only after it closes.
    ''' </summary>
    Private Sub btnAddSms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmSmsValue
        frm.ShowDialog()
        FillGrid()
    End Sub
#End Region


    ''' <summary>
    ''' After the configuration dialog closes, FillData reloads every setting. That can switch the
    ''' sending mode and, with TurnOn set to 1, restart the service.
    ''' </summary>
    Private Sub tsbSendToSurvey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSendToSurvey.Click

        Dim frm As New frmSmsDbConfig
        frm.ShowDialog()
        FillData()

    End Sub

    ''' <summary>
    ''' Reads the base settings for slot 0. The INI file in the application directory wins whenever
    ''' it exists, and the registry is read only without it. The results go into the shared fields
    ''' that ProccessSMS uses.
    ''' </summary>
    Private Sub FillData()

        ' The settings file carries a .dll extension but is read as an INI file through
        ' clsIniFile, section "SMS".
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\gsmconfig.dll") Then
            Dim iniFile As New clsIniFile(My.Application.Info.DirectoryPath & "\gsmconfig.dll")

            UserNameTextBox = DecryptData(iniFile.GetString("SMS", "UserName", "(none)"))
            PasswordTextBox = DecryptData(iniFile.GetString("SMS", "PasswordName", "(none)"))
            DatabaseTextBox = DecryptData(iniFile.GetString("SMS", "dbName", "(none)"))
            ServerTextBox = DecryptData(iniFile.GetString("SMS", "serverName", "(none)"))
            SmsUserTextBox = DecryptData(iniFile.GetString("SMS", "SmsUser", "(none)"))
            ' The connection string is made only from the four decoded values; Persist Security
            ' Info=False is a standard SqlClient option.
            strSQL = "Data Source=" & ServerTextBox & ";Initial Catalog=" & DatabaseTextBox & ";Persist Security Info=False;User ID=" & UserNameTextBox & ";Password=" & PasswordTextBox & ""
            ' SmsDevice 0 selects modem mode (RadioButton1), and any other number selects the
            ' web-service mode.
            If Val(DecryptData(iniFile.GetString("SMS", "SmsDevice", ""))) = 0 Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            SenderType = Val(DecryptData(iniFile.GetString("SMS", "SenderType", "")))
            cboBaudRate = DecryptData(iniFile.GetString("SMS", "Speed", "(none)"))
            cboTimeout = DecryptData(iniFile.GetString("SMS", "Time", "(none)"))
            comboDevice = DecryptData(iniFile.GetString("SMS", "Device", "(none)"))
            StorageDevice = DecryptData(iniFile.GetString("SMS", "Storage", "(none)"))
            ' TurnOn is compared without DecryptData. When it is 1, the service is stopped and
            ' started again, so the timer and modem slots begin from a known state with the new
            ' settings.
            If Val(iniFile.GetString("SMS", "TurnOn", "(none)")) = 1 Then
                btnPause_Click(0, Nothing)
                btnSend_Click(0, Nothing)
            End If
        Else

            UserNameTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\UserName", "5.0", ""))
            PasswordTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\PasswordName", "5.0", ""))
            DatabaseTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\dbName", "5.0", ""))
            ServerTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\serverName", "5.0", ""))
            SmsUserTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\SmsUser", "5.0", ""))
            strSQL = "Data Source=" & ServerTextBox & ";Initial Catalog=" & DatabaseTextBox & ";Persist Security Info=False;User ID=" & UserNameTextBox & ";Password=" & PasswordTextBox & ""

            If Val(DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\smsDevice", "5.0", 0))) = 0 Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            cboBaudRate = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\Speed", "5.0", ""))
            cboTimeout = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\Time", "5.0", ""))
            comboDevice = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\Device", "5.0", ""))
            SenderType = Val(DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\SenderType", "5.0", 0)))
            StorageDevice = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\Storage", "5.0", ""))
            If Val(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\TurnOn", "5.0", 0)) = 1 Then
                btnPause_Click(0, Nothing)
                btnSend_Click(0, Nothing)
            End If

        End If
        ' Sets the wait cursor after loading in modem mode.
        If RadioButton1.Checked Then Cursor.Current = Cursors.WaitCursor
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewDraft.CellContentClick

    End Sub

    ''' <summary>
    ''' Same as btnAddSms_Click: a modal entry form, followed by a grid refresh once it closes.
    ''' </summary>
    Private Sub tsbAcnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAcnAddNew.Click
        Dim frm As New frmSmsValue
        frm.ShowDialog()
        FillGrid()

    End Sub

    Private Sub tsbAcnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAcnUpdate.Click
        FillGrid()
    End Sub

    ''' <summary>
    ''' Needs at least one draft row. The id is read from the current row's Column1 cell through Val
    ''' and is deactivated for the current customer.
    ''' </summary>
    Private Sub tsbAcnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAcnRemove.Click
        If DataGridViewDraft.RowCount >= 1 Then
            clsSMS.DeactiveFromSmsList(Val(DataGridViewDraft.CurrentRow.Cells("Column1").Value.ToString), PUBUser.User_CustomerID)
            FillGrid()
        End If
    End Sub


    Private Sub tsbAcnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAcnExit.Click
        Me.Close()
    End Sub

    Private Sub btnReciveDelivery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo ErrHand
        ' Uses the same gating as ProccessSMS: the timer survives only while btnPause is enabled.
        Timer1.Enabled = btnPause.Enabled
        If RadioButton1.Checked = True Then  'Gsm Modem Mode
            Exit Sub
        End If
        Select Case SenderType
            Case 0 'SQL
                Exit Sub
            Case 1 '1000 Rezanit
                Exit Sub
            Case 2 '2000 Armaghan

                Exit Sub

            Case 3 ' Parsa


        End Select

        Exit Sub
ErrHand:
        Timer1.Enabled = btnPause.Enabled
        Output(Err.Description.ToString.Trim & ControlChars.CrLf)

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo ErrHand
        Timer1.Enabled = btnPause.Enabled
        If RadioButton1.Checked = True Then  'Gsm Modem Mode
            ' Passes all eleven slots, 0 to 10, to sendSms, which itself skips the work when the
            ' service is stopped and opens closed ports.
            For i As Integer = 0 To 10
                sendSms(comm(i), i)
            Next
            Exit Sub
        End If
        Select Case SenderType
            Case 1 '1000 Rezanit
                Threading.Thread.Sleep(1000)
                ' The one-second sleep runs before the delivery-report poll, and only for
                ' SenderType 1.
                Output(clsSMS.ReciveMsgDeliveryFrom1000(UserNameTextBox, PasswordTextBox, 0, PUBUser.User_CustomerID))
            Case 0 'SQL
            Case 2 '2000 Armaghan
            Case 3 ' Parsa


        End Select

        FillGrid()

        Exit Sub
ErrHand:
        Timer1.Enabled = btnPause.Enabled
        Output(Err.Description.ToString.Trim & ControlChars.CrLf)
    End Sub

    Private Sub btnFromDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromDate.Click

    End Sub

    Private Sub btnToDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToDate.Click

    End Sub

    Private Sub fromDateTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fromDateTextBox.KeyDown
        Select Case e.KeyCode
            Case 13
        End Select
    End Sub

    Private Sub toDateTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles toDateTextBox.KeyDown
        Select Case e.KeyCode
            Case 13
        End Select

    End Sub

    ''' <summary>
    ''' Builds a date range on SMS_Date from both text boxes, each converted by FarsiCHDateLong, and
    ''' then reloads the grids so the received grid picks it up.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        If CheckBoxDate.Checked Then
            strDateSQL = " And SMS_Date >= '" & ClsPublic.FarsiCHDateLong(fromDateTextBox.Text) & "'  And SMS_Date <= '" & ClsPublic.FarsiCHDateLong(toDateTextBox.Text) & "'  "
        Else
            strDateSQL = ""
        End If
        FillGrid()
    End Sub

    ''' <summary>
    ''' Applies the same date filter as btnFilter_Click and then exports the matching rows.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click

        If CheckBoxDate.Checked Then
            strDateSQL = " And SMS_Date >= '" & ClsPublic.FarsiCHDateLong(fromDateTextBox.Text) & "'  And SMS_Date <= '" & ClsPublic.FarsiCHDateLong(toDateTextBox.Text) & "'  "
        Else
            strDateSQL = ""
        End If
        FillGrid()
        Dim dt As New DataTable

        ' An empty result from CheckLock ends the whole process before any file dialog opens.
        If ClsPublic.CheckLock(PUBUser.DongleServer) = "" Then
            End
        End If

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The export takes every column of vw_SMS for up to 10000 rows, newest first, narrowed
            ' by the current date filter; a success message appears only when AddDataToExcel
            ' returns True.
            dt = clsDATA.GetDataTable("SELECT TOP 10000 * FROM  vw_SMS  Where SMS_ID > 0  " & strDateSQL & "   Order BY SMS_ID DESC  ; ")
            Dim ClsExcel As New clsExcel
            If ClsExcel.AddDataToExcel(SaveFileDialog1.FileName, dt, "Sheet1", False) Then MsgBox("تبدیل با موفقیت انجام شد.", MsgBoxStyle.Information)

        End If

    End Sub

    ''' <summary>
    ''' Hides and docks all three grids, refreshes the data and reloads settings. Only second-level
    ''' nodes then show a grid, through FillListView.
    ''' </summary>
    Private Sub TreeView2_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView2.AfterSelect

        DataGridViewDraft.Dock = DockStyle.Fill
        DataGridViewSend.Dock = DockStyle.Fill
        DataGridViewRecive.Dock = DockStyle.Fill
        DataGridViewDraft.Visible = False
        DataGridViewSend.Visible = False
        DataGridViewRecive.Visible = False
        FillGrid()
        ' FillData runs on every node selection, so a TurnOn value of 1 restarts the service each
        ' time a node is chosen.
        FillData()
        If e.Node.Level = 2 Then
            ' The node index is shifted by one: index 0 gives 1 (received), 1 gives 2 (status 0)
            ' and 3 gives 4 (status 1 to 9). Index 2 gives 3, which matches no case, so every grid
            ' stays hidden.
            FillListView(e.Node.Index + 1)
        End If

    End Sub

    ''' <summary>
    ''' Loads one status range into a grid and sets a grid visible according to MessageType. Any
    ''' value other than 1, 2 or 4 leaves the grids as they are.
    ''' </summary>
    Private Sub FillListView(ByVal MessageType As Integer)

        Dim dt As New DataTable

        Select Case MessageType
            Case 1
                dt = clsDATA.GetDataTable("SELECT TOP 500 SMS_ID,SMS_Number,SMS_DESC ,SMS_Date  ,CustomerName,StatusDesc , LastStatus  , SMS_LINE  , LineDesc ,SMS_SendDate FROM vw_SMS Where SMS_Status > 9  " & strDateSQL & "   Order By SMS_ID desc ;")
                DataGridViewRecive.DataSource = dt
                DataGridViewRecive.Visible = True
            Case 2
                dt = clsDATA.GetDataTable("SELECT TOP 500 SMS_ID,SMS_Number,SMS_DESC ,SMS_Date  ,CustomerName,StatusDesc , LastStatus  , SMS_LINE  , LineDesc ,SMS_SendDate FROM vw_SMS Where SMS_Status = 0    Order By SMS_ID DESC ;")
                DataGridViewDraft.DataSource = dt
                DataGridViewSend.Visible = True
            Case 4
                dt = clsDATA.GetDataTable("SELECT TOP 500 SMS_ID,SMS_Number,SMS_DESC ,SMS_Date  ,CustomerName,StatusDesc , SMS_FLAG , LastStatus  , SMS_LINE  , LineDesc ,SMS_SendDate FROM vw_SMS Where SMS_Status <> 0   And  SMS_Status < 10       Order By SMS_ID desc  ;")
                DataGridViewSend.DataSource = dt
                DataGridViewDraft.Visible = True
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Imports numbers and texts from Sheet1 of a chosen workbook as new status 0 rows, which then
    ''' show up in the draft grid.
    ''' </summary>
    Private Sub ReciveDataFromExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReciveDataFromExcelToolStripMenuItem.Click
        Dim ExcelDicPath As String = ""

        On Error GoTo ErrHandler


        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If OpenFileDialog1.FileName.Length < 1 Then Exit Sub
        ExcelDicPath = OpenFileDialog1.FileName
        Dim ClsExcel As New clsExcel
        Dim dtNew As New DataTable

        ' Only the SMS_NO and SMS_DESC columns are read; a Nothing result is treated as an empty
        ' workbook.
        dtNew = ClsExcel.ExcelToDataTable(ExcelDicPath, "Sheet1", " [SMS_NO] , [SMS_DESC] ")
        If dtNew Is Nothing Then
            MsgBox("هیچ داده ای برای انتقال پیدا نشد", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim SMSNumber As String = ""
        Dim SMSSMSDEsc As String = ""

        If dtNew.Rows.Count > 0 Then
            ProgressBar1.Value = 0
            ' The maximum is one above the row count, so the last loop value, which is the count
            ' minus one, stays inside the range.
            ProgressBar1.Maximum = dtNew.Rows.Count + 1
            ProgressBar1.Visible = True
        End If
        For i As Integer = 0 To dtNew.Rows.Count - 1

            ProgressBar1.Value = i
            Application.DoEvents()
            SMSNumber = ClsPublic.Cnulltrim(dtNew.Rows(i).Item("SMS_NO"))
            SMSSMSDEsc = ClsPublic.Cnulltrim(dtNew.Rows(i).Item("SMS_DESC"))
            ' Rows with an empty number are skipped without being stored.
            If SMSNumber = "" Then Continue For
            ' A missing leading zero is added. For example, a number that begins with 9 becomes
            ' the same digits preceded by 0, while one that already starts with 0 is kept as it
            ' is.
            If Mid(SMSNumber, 1, 1) <> "0" Then SMSNumber = "0" & SMSNumber.ToString.Trim
            ' Status 0 places the new row among the drafts; today's date and the current customer
            ' are stored with it.
            clsSMS.AddToSmsList(SMSNumber, SMSSMSDEsc, PUBUser.User_CustomerID, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
        Next

        FillGrid()
        ProgressBar1.Visible = False
        MsgBox("انتقال یافت", MsgBoxStyle.Information)
        Exit Sub

ErrHandler:
        ProgressBar1.Visible = False
        Call ClsGenrals.ErrorMesageBox(Err.Number)

    End Sub

    ''' <summary>
    ''' The text "SIM" selects the SIM card store "SM"; any other value, including a missing
    ''' setting, selects the phone memory store "ME".
    ''' </summary>
    Private Function GetMessageStorage() As String
        Dim storage As String = String.Empty
        Select Case StorageDevice
            Case "SIM"
                storage = "SM"
            Case Else
                storage = "ME"
        End Select
        If storage.Length = 0 Then
            Throw New ApplicationException("Unknown message storage.")
        End If
        Return storage
    End Function

    ''' <summary>
    ''' Reads every message in the chosen store, whatever its read state, and stores them as
    ''' received rows with status 11 for this line. Each message is deleted after it is handled, so
    ''' the next tick does not store it again.
    ''' </summary>
    Private Sub MessageReceived(ByVal comm As GsmComm.GsmCommunication.GsmCommMain, ByVal LineNumber As Integer)
        Cursor.Current = Cursors.WaitCursor

        Dim storage As String = GetMessageStorage()

        Output("شروع برای دریافت پیام های ارسال شده...")

        If Not comm.IsOpen Then comm.Open()

        ' Storage comes from StorageDevice, which ReadDataFromGsm last set for the slot being
        ' processed.
        Dim msgs() As GsmComm.GsmCommunication.DecodedShortMessage = comm.ReadMessages(GsmComm.GsmCommunication.PhoneMessageStatus.All, storage)
        Dim bodySend As String = ""
        For Each message As GsmComm.GsmCommunication.DecodedShortMessage In msgs

            Output(String.Format("Message status = {0}, Location = {1}/{2}", message.Status.ToString, message.Storage, message.Index))

            Dim deliverPdu As GsmComm.PduConverter.SmsDeliverPdu = message.Data

            ' Text accumulates across messages in read order. A message with MoreMessages unset
            ' adds its text from the third character on. The first message with MoreMessages set
            ' adds its full text and stores the whole buffer as one row with status 11. Text still
            ' in the buffer after the last message is stored too, as the messages are deleted.
            If deliverPdu.MoreMessages = False Then
                ' Example: a message with text "xyHello" and MoreMessages unset adds "Hello". A
                ' following message " world" with MoreMessages set adds its full text, and "Hello
                ' world" is then stored as one row.
                bodySend = bodySend & Mid(message.Data.UserDataText.ToString(), 3, message.Data.UserDataText.ToString().Length)
            Else
                bodySend = bodySend & message.Data.UserDataText.ToString()
                clsSMS.AddToSmsList(deliverPdu.OriginatingAddress.ToString, bodySend, PUBUser.User_CustomerID, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, message.Data.GetTimestamp().ToDateTime(), 11, "", 0, 0, 0, 0, 0, LineNumber)

                ' A combined text beginning with "@" is stored as usual and is also passed to
                ' ChangeReciptStatus with its sender and timestamp.
                If Mid(bodySend, 1, 1) = "@" Then
                    Dim C As New clsSMS
                    C.ChangeReciptStatus(deliverPdu.OriginatingAddress.ToString, bodySend, ClsPublic.FarsiCHDateLong(" "), message.Data.GetTimestamp().ToDateTime())
                End If

                bodySend = ""
            End If

            ' Deletion happens by index after storing, so a message removed from the modem already
            ' has its text saved or waiting in the buffer.
            comm.DeleteMessage(message.Index, storage)
        Next
        ' The leftover text is stored under the sender and timestamp of the last message read.
        ' With no messages the buffer is empty and msgs is not indexed.
        If bodySend.Length > 0 Then clsSMS.AddToSmsList(CType(msgs(msgs.Length - 1).Data, GsmComm.PduConverter.SmsDeliverPdu).OriginatingAddress.ToString, bodySend, PUBUser.User_CustomerID, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, msgs(msgs.Length - 1).Data.GetTimestamp().ToDateTime(), 11, "", 0, 0, 0, 0, 0, LineNumber)

        Output(String.Format(" جعبه پیام های دریافتی چک شد... ", msgs.Length.ToString))
    End Sub


    ''' <summary>
    ''' Stores one decoded message as a status 11 row, passing its phone status in two of the
    ''' numeric positions. Database errors are logged instead of thrown.
    ''' </summary>
    Public Sub HandleIncommingMessage(ByVal message As GsmComm.GsmCommunication.DecodedShortMessage)
        Try

            Dim deliverPdu As GsmComm.PduConverter.SmsDeliverPdu = message.Data
            clsSMS.AddToSmsList(deliverPdu.OriginatingAddress.ToString, message.Data.UserDataText.ToString(), PUBUser.User_CustomerID, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, message.Data.GetTimestamp().ToDateTime(), 11, "", 0, message.Status, 0, 0, message.Status, 0)

        Catch ex As Exception

            Output("Failed to Update DB , Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the GsmComm message status to a short label; any other value falls back to the enum
    ''' name in parentheses.
    ''' </summary>
    Private Function StatusToString(ByVal status As GsmComm.GsmCommunication.PhoneMessageStatus) As String

        Select Case status
            Case GsmComm.GsmCommunication.PhoneMessageStatus.All
                Return "All"
            Case GsmComm.GsmCommunication.PhoneMessageStatus.ReceivedRead
                Return "Read"
            Case GsmComm.GsmCommunication.PhoneMessageStatus.ReceivedUnread
                Return "Unread"
            Case GsmComm.GsmCommunication.PhoneMessageStatus.StoredSent
                Return "Sent"
            Case GsmComm.GsmCommunication.PhoneMessageStatus.StoredUnsent
                Return "Unsent"
            Case Else
                Return "Unknown (" & status.ToString() & ")"
        End Select

    End Function

    ''' <summary>
    ''' Loads the settings of one modem slot and, when enabled, replaces the slot with a new, closed
    ''' connection. ByRef lets the caller's array element be replaced. Every setting goes into the
    ''' shared form fields, so after a loop they hold the last slot read.
    ''' </summary>
    Private Function ReadDataFromGsm(ByRef mComm As GsmComm.GsmCommunication.GsmCommMain, ByVal mIdx As Integer) As Boolean

        ' An open slot keeps its object and is not reconfigured while it stays open.
        If mComm.IsOpen Then Return True
        Dim Add As String = ""
        ' Slot 0 reads the base section "SMS"; slot n reads section "SMS" followed by n, for
        ' example "SMS3" for slot 3, or subkey 3 under the SMS registry key.
        If mIdx > 0 Then Add = mIdx.ToString.Trim
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\gsmconfig.dll") Then
            Dim iniFile As New clsIniFile(My.Application.Info.DirectoryPath & "\gsmconfig.dll")

            UserNameTextBox = DecryptData(iniFile.GetString("SMS" & Add, "UserName", "(none)"))
            PasswordTextBox = DecryptData(iniFile.GetString("SMS" & Add, "PasswordName", "(none)"))
            DatabaseTextBox = DecryptData(iniFile.GetString("SMS" & Add, "dbName", "(none)"))
            ServerTextBox = DecryptData(iniFile.GetString("SMS" & Add, "serverName", "(none)"))
            SmsUserTextBox = DecryptData(iniFile.GetString("SMS" & Add, "SmsUser", "(none)"))
            strSQL = "Data Source=" & ServerTextBox & ";Initial Catalog=" & DatabaseTextBox & ";Persist Security Info=False;User ID=" & UserNameTextBox & ";Password=" & PasswordTextBox & ""
            ' The mode radio buttons are also switched per slot, so a slot whose SmsDevice is not
            ' 0 moves the form into web-service mode.
            If Val(DecryptData(iniFile.GetString("SMS" & Add, "SmsDevice", ""))) = 0 Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            SenderType = Val(DecryptData(iniFile.GetString("SMS" & Add, "senderType", CStr(0))))
            cboBaudRate = DecryptData(iniFile.GetString("SMS" & Add, "Speed", "(none)"))
            cboTimeout = DecryptData(iniFile.GetString("SMS" & Add, "Time", "(none)"))
            comboDevice = DecryptData(iniFile.GetString("SMS" & Add, "Device", "(none)"))
            StorageDevice = DecryptData(iniFile.GetString("SMS" & Add, "Storage", "(none)"))
            StatusIndex = Val(DecryptData(iniFile.GetString("SMS" & Add, "StatusIndex", "(none)")))
            ' Any StatusIndex other than 1 disables the slot. The shared fields have already been
            ' overwritten by then, and the slot object is left as it was.
            If StatusIndex <> 1 Then Return False
        Else

            ' Without the INI file, the same settings come from the slot's registry subkey, in the
            ' same order apart from SmsDevice, which is read first.
            If Val(DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\smsDevice", "5.0", 0))) = 0 Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            UserNameTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\UserName", "5.0", ""))
            PasswordTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\PasswordName", "5.0", ""))
            DatabaseTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\dbName", "5.0", ""))
            ServerTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\serverName", "5.0", ""))
            SmsUserTextBox = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\SmsUser", "5.0", ""))
            strSQL = "Data Source=" & ServerTextBox & ";Initial Catalog=" & DatabaseTextBox & ";Persist Security Info=False;User ID=" & UserNameTextBox & ";Password=" & PasswordTextBox & ""

            cboBaudRate = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\Speed", "5.0", ""))
            cboTimeout = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\Time", "5.0", ""))
            comboDevice = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\Device", "5.0", ""))
            StorageDevice = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\Storage", "5.0", ""))
            StatusIndex = Val(DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\StatusIndex", "5.0", "")))
            SenderType = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS\" & Add & "\SenderType", "5.0", 0))


            If StatusIndex <> 1 Then Return False
        End If

        ' The port number, baud rate and timeout come from Val of the decoded settings. The object
        ' is not opened here; sendSms or MessageReceived opens it on first use.
        mComm = New GsmComm.GsmCommunication.GsmCommMain(Val(comboDevice), Val(cboBaudRate), Val(cboTimeout))


        Return True
    End Function

    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click

    End Sub
End Class
