' Maintains incoming-money records in the Maindata table, the rows marked Chktype '1', through
' entry, lookup, save, delete, a daily report, report design, and a search by bank and date range.
' Each method that queries the database first closes the shared connection myConn if it is open,
' then reopens it with myStrConn and closes it again before returning, so none of them depends on
' a connection another method left open. Saving runs from SaveData to AddData or EditData, and
' each of those writes the row and a Programlog entry through SaveLog inside one transaction.
' Permission flags read at Load decide which actions run, and mChkrundoc links the Autorun button
' to the counter update in AddData.
Imports System.Data.OleDb
Imports Stimulsoft.Report


''' <summary>
''' Field and search boxes on this form are filled either when focus leaves a code box or after a
''' search dialog has left a code in the shared myFormParameterStrA.
''' </summary>
Public Class Frm_inmoney
    ''' <summary>
    ''' The permission flags start True and change only when CleckPermission finds a Permission row
    ''' for myUserCode and this form, so a user with no such row keeps every right. SaveData,
    ''' AddData, EditData, DeleteData, PrintData and DesignReport each test their flag first and
    ''' return silently when it is False. This also covers the F2 to F6 keys, which call those
    ''' methods directly rather than through the disabled toolbar buttons.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Set to "Y" only by the Autorun button and back to "N" by ClearText. AddData takes and
    ''' advances the Docno counter only while this is "Y" and myRunDoc is also "Y".
    ''' </summary>
    Dim mChkrundoc As String = "N"

    Private Sub Frm_inmoney_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(BtnSeekbank, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeekacc, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeekdoc, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeeksubbank, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ' CleckPermission runs first. If it decides the form must close, ClearText still runs,
        ' because that close is only posted and not yet performed.
        Call CleckPermission()
        Call ClearText()
        ' Tab 0 holds the record fields. GridView_DoubleClick also returns to this tab after it
        ' loads a record from the search grid.
        TabControl.SelectedIndex = 0

    End Sub

    Private Sub Frm_inmoney_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab to move it back.
        ' F2 to F6 run the same methods as the toolbar buttons, and F9 closes the form.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_inmoney_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' The Enter character is marked handled so nothing processes it further after KeyDown has
        ' already turned Enter into a Tab.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads this user's rights from Permission, keyed by myUserCode and the fixed form name, and
    ''' disables the toolbar buttons the user may not use.
    ''' </summary>
    Private Sub CleckPermission()
        Dim cmd As New OleDbCommand
        Dim mFormName As String = "Frm_inmoney"
        Dim mSql As String
        Dim myReader As OleDbDataReader
        Try

            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Permission Where Personcode=? "
            mSql = mSql & "And Formname=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormName)
                myReader = .ExecuteReader
            End With

            ' Read moves to the first row if there is one, and HasRows tells whether the query
            ' matched at all. When several rows match, only the first is used.
            myReader.Read()
            If myReader.HasRows = True Then
                mCanopen = CBool(myReader.Item("Canopen"))
                mCanadd = CBool(myReader.Item("Canadd"))
                mCanedit = CBool(myReader.Item("Canedit"))
                mCandelete = CBool(myReader.Item("Candelete"))
                mCanprint = CBool(myReader.Item("Canprint"))
                mCandesign = CBool(myReader.Item("Candesign"))
                ' Save is disabled only when both add and edit are denied, because one button
                ' serves both through SaveData.
                If mCanadd = False And mCanedit = False Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = False Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
                ' The close is posted with BeginInvoke so it runs after the Load handler returns
                ' rather than inside it.
                If mCanopen = False Then
                    myConn.Close()
                    Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                End If

            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Chooses between an insert and an update by whether the number in TxtDocno already exists in
    ''' Maindata.
    ''' </summary>
    Private Sub SaveData()
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim myReader As OleDbDataReader

        Try

            ' Returns without a message when the user may neither add nor edit. AddData and
            ' EditData test their own flag again, so with add rights only, an existing number
            ' reaches EditData and nothing is saved.
            If mCanadd = False And mCanedit = False Then
                Exit Sub
            End If

            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Maindata Where Docno=? "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myReader = .ExecuteReader
            End With

            myReader.Read()
            ' The reader is closed before branching because AddData and EditData reopen myConn
            ' themselves. The Finally below still closes the connection if they return during
            ' validation, before reopening it.
            If myReader.HasRows = False Then
                myReader.Close()
                Call AddData()
            Else
                myReader.Close()
                Call EditData()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one Programlog row on the caller's open connection and transaction, so the log entry
    ''' commits or rolls back with the change it records. Callers pass "A" for add, "E" for edit,
    ''' "D" for delete, "P" for print and "S" for design.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, Trx As OleDbTransaction)
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim mFormName As String

        mFormName = Me.Text
        Dim mFormCode As String = Me.Name
        ' OleDb binds the ? markers by position and ignores the parameter names. The five
        ' parameters below must therefore stay in column order around the Days and Times values,
        ' which are inlined as literals.
        mSql = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mSql = mSql & " Values (?,"
        mSql = mSql & "?,"
        mSql = mSql & "?,"
        mSql = mSql & "'" & CheckDate(Now()) & "',"
        mSql = mSql & "'" & Timenow() & "',"
        mSql = mSql & "?,"
        mSql = mSql & "?)"

        With cmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = Trx
            ' Systemevent receives the form's caption and Formname its control name. The pairing
            ' comes from the parameter order, not the names.
            .Parameters.AddWithValue("@Systemevent", mFormName)
            .Parameters.AddWithValue("@Formname", mFormCode)
            ' Refdoc is read from TxtDocno when the log is written. When AddData has replaced the
            ' number from the counter, the log holds the generated number.
            .Parameters.AddWithValue("@Refdoc", TxtDocno.Text)
            .Parameters.AddWithValue("@Eventdata", mEventtype)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Inserts a new Maindata row. When autorun numbering is active, it also advances the Docno
    ''' counter in the same transaction.
    ''' </summary>
    Private Sub AddData()
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim myTrans As OleDbTransaction
        Dim myReader As OleDbDataReader
        Dim mRunno As Integer

        If mCanadd = False Then
            Exit Sub
        End If

        ' The checks run in this order: document number, bank code, non-zero amount, then a Yes/No
        ' confirmation. The first failure shows its message and returns before any connection
        ' work. The number check runs before autorun numbering, so TxtDocno must hold some text
        ' even when the counter will replace it.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf TxtBankcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf TxtRecvmoney.Value = 0 Then
            MessageBox.Show("ไม่มีการป้อนจำนวนเงิน โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' A single ReadCommitted transaction covers the counter update, the insert and the log
            ' row. A failure in any of them reaches the Catch, which rolls all three back.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Example: with Maindatadocrun at 41, TxtDocno becomes Maindatadocref followed by
            ' RunDigit(42), and 42 is written back. Rundoc showed the same number earlier without
            ' changing the counter, so a save by someone else in between makes this number differ
            ' from the preview.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows = True Then
                        TxtDocno.Text = CStr(myReader.Item("Maindatadocref") & myModule.RunDigit(myReader.Item("Maindatadocrun") + 1))
                        mRunno = CInt(myReader.Item("Maindatadocrun"))
                        mRunno = mRunno + 1
                        myReader.Close()

                        ' The Update has no Where clause, so it sets the run value on every Docno
                        ' row. The reads above take only the first row.
                        mSql = "Update Docno Set Maindatadocrun=" & mRunno & ""

                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTrans
                            .ExecuteNonQuery()
                        End With
                    End If
                    myReader.Close()
                End If
            End If

            ' The insert has thirty columns and eighteen ? markers. Days, Chktype, Chequeday,
            ' Chequestatus, the amount, Paymoney and the empty-string columns are written as
            ' literals, so the parameter list below skips them.
            mSql = "Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Bankname,Bankbranch,Bankaccname,"
            mSql = mSql & "Bankaccno,Moneytype,Bankrecvname,Bankrecvbranch,Chequeday,ChequeNo,Chequestatus,Rcode,"
            mSql = mSql & "Rtitle,Rname,Acccode,Accdes,Acctype,Part1,Part2,Recvmoney,Paymoney,Acpayeeonly,Addline,Comments,Printtype,Usercode)"
            mSql = mSql & " Values (?,"
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql & " ?,"
            ' Chktype '1' is the value that PrintData, DesignReport and SeekData filter on to find
            ' this form's rows.
            mSql = mSql & " '1',"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " '" & CheckDate(TxtChequeday.DateTime) & "',"
            mSql = mSql & " ?,"
            ' A checked box stores 'C' and an unchecked one 'N'. ShowMaindata maps 'C' back to
            ' checked and any other value to unchecked.
            If CheckBoxChequestatus.Checked = True Then
                mSql = mSql & " 'C',"
            Else
                mSql = mSql & " 'N',"
            End If
            mSql = mSql & " '',"
            mSql = mSql & " '',"
            mSql = mSql & " '',"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            ' The amount goes in as its string form rather than as a bound value. Paymoney is
            ' written as 0 on every row this form inserts.
            mSql = mSql & " " & TxtRecvmoney.Value & ","
            mSql = mSql & " " & 0.0 & ","
            mSql = mSql & " '',"
            mSql = mSql & " '',"
            mSql = mSql & " ?,"
            mSql = mSql & " '',"
            mSql = mSql & "?)"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                ' The same command object may already have run the Docno queries, so its
                ' parameters are cleared before the eighteen values are bound in marker order.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                .Parameters.AddWithValue("@Bankname", TxtBankname.Text)
                .Parameters.AddWithValue("@Bankbranch", TxtBankbranch.Text)
                .Parameters.AddWithValue("@Bankaccname", TxtBankaccname.Text)
                .Parameters.AddWithValue("@Bankaccno", TxtBankaccno.Text)
                ' Only the first character of the money-type text is stored. ShowMaindata turns it
                ' back into SelectedIndex = value - 1, so the item at index 0 must begin with "1",
                ' index 1 with "2", and so on. Example: text starting "2" stores "2" and reloads
                ' as index 1.
                .Parameters.AddWithValue("@Moneytype", Mid(ComboMoneytype.Text, 1, 1))
                .Parameters.AddWithValue("@Bankrecvname", TxtBankrecvname.Text)
                .Parameters.AddWithValue("@Bankrecvbranch", TxtBankrecvbranch.Text)
                .Parameters.AddWithValue("@ChequeNo", TxtChequeno.Text)
                .Parameters.AddWithValue("@Acccode", TxtAcccode.Text)
                .Parameters.AddWithValue("@Accdes", TxtAccdes.Text)
                .Parameters.AddWithValue("@Acctype", TxtAcctype.Text)
                .Parameters.AddWithValue("@Part1", TxtPart1.Text)
                .Parameters.AddWithValue("@Part2", TxtPart2.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .ExecuteNonQuery()
            End With

            ' The log row is written before Commit so it shares the transaction with the insert.
            Call SaveLog("A", myTrans)
            myTrans.Commit()

            ' Fields are cleared after a successful save only when myClearText is "Y". Otherwise
            ' the saved values stay on screen, and pressing F2 again goes through EditData.
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback sits in its own Try because myTrans is Nothing when the failure came before
            ' BeginTransaction. The second error is ignored so only the first message is shown.
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the Maindata row whose Docno matches TxtDocno, together with an "E" log entry, in
    ''' one transaction.
    ''' </summary>
    Private Sub EditData()
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim myTrans As OleDbTransaction

        If mCanedit = False Then
            Exit Sub
        End If

        ' These are the same checks, in the same order, as in AddData; only the confirmation
        ' question differs.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf TxtBankcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf TxtRecvmoney.Value = 0 Then
            MessageBox.Show("ไม่มีการป้อนจำนวนเงิน โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Rewrites every editable column of the matched row. Docno itself, Chktype, Paymoney
            ' and the columns AddData fills with empty strings keep their stored values.
            mSql = "Update Maindata  Set Days =  '" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql & "Times=?,"
            mSql = mSql & "Bankcode=?,"
            mSql = mSql & "Bankname=?,"
            mSql = mSql & "Bankbranch=?,"
            mSql = mSql & "Bankaccname=?,"
            mSql = mSql & "Bankaccno=?,"
            mSql = mSql & "Moneytype=?,"
            mSql = mSql & "Bankrecvname=?,"
            mSql = mSql & "Bankrecvbranch=?,"
            mSql = mSql & "Chequeday='" & CheckDate(TxtChequeday.DateTime) & "',"
            mSql = mSql & "ChequeNo=?,"
            If CheckBoxChequestatus.Checked = True Then
                mSql = mSql & "Chequestatus='C',"
            Else
                mSql = mSql & "Chequestatus='N',"
            End If
            mSql = mSql & "Acccode=?,"
            mSql = mSql & "Accdes=?,"
            mSql = mSql & "Acctype=?,"
            mSql = mSql & "Part1=?,"
            mSql = mSql & "Part2=?,"
            ' As in AddData, the amount is concatenated rather than bound, so it adds no marker
            ' and no parameter.
            mSql = mSql & "Recvmoney=" & TxtRecvmoney.Value & ","
            mSql = mSql & "Comments=?,"
            mSql = mSql & "Usercode=? "
            mSql = mSql & "Where Docno=? "

            ' Eighteen parameters in marker order. Docno comes last because the Where marker is
            ' last.
            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                .Parameters.AddWithValue("@Bankname", TxtBankname.Text)
                .Parameters.AddWithValue("@Bankbranch", TxtBankbranch.Text)
                .Parameters.AddWithValue("@Bankaccname", TxtBankaccname.Text)
                .Parameters.AddWithValue("@Bankaccno", TxtBankaccno.Text)
                .Parameters.AddWithValue("@Moneytype", Mid(ComboMoneytype.Text, 1, 1))
                .Parameters.AddWithValue("@Bankrecvname", TxtBankrecvname.Text)
                .Parameters.AddWithValue("@Bankrecvbranch", TxtBankrecvbranch.Text)
                .Parameters.AddWithValue("@ChequeNo", TxtChequeno.Text)
                .Parameters.AddWithValue("@Acccode", TxtAcccode.Text)
                .Parameters.AddWithValue("@Accdes", TxtAccdes.Text)
                .Parameters.AddWithValue("@Acctype", TxtAcctype.Text)
                .Parameters.AddWithValue("@Part1", TxtPart1.Text)
                .Parameters.AddWithValue("@Part2", TxtPart2.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' Logged before Commit so the log row and the update succeed or fail together.
            Call SaveLog("E", myTrans)
            myTrans.Commit()

            ' Cleared only when myClearText is "Y"; otherwise the edited record stays loaded.
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' myTrans is Nothing if opening the connection or starting the transaction failed. The
            ' inner Catch absorbs the error Rollback raises in that case.
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to a blank entry: empty texts, today's date in all four date boxes, the
    ''' current time, the first money type, a checked cheque status and a zero amount.
    ''' </summary>
    Private Sub ClearText()
        TxtDocno.Text = ""
        TxtDays.DateTime = Now().Date
        TxtTimes.Text = Timenow()
        TxtBankcode.Text = ""
        TxtBankname.Text = ""
        TxtBankbranch.Text = ""
        TxtBankaccname.Text = ""
        TxtBankaccno.Text = ""
        TxtSeekBankcode.Text = ""
        TxtSeekBankname.Text = ""
        TxtSeekBankbranch.Text = ""
        TxtSeekBankaccname.Text = ""
        TxtSeekBankaccno.Text = ""

        TxtBeginday.DateTime = Now().Date
        TxtEndday.DateTime = Now().Date
        ComboMoneytype.SelectedIndex = 0
        TxtBankrecvname.Text = ""
        TxtBankrecvbranch.Text = ""
        TxtChequeday.DateTime = Now().Date
        TxtChequeno.Text = ""
        CheckBoxChequestatus.Checked = True
        TxtAcccode.Text = ""
        TxtAccdes.Text = ""
        TxtAcctype.Text = ""
        TxtPart1.Text = ""
        TxtPart2.Text = ""
        TxtRecvmoney.Value = 0.0
        TxtComments.Text = ""

        ' Clearing mChkrundoc means a new record uses the counter only if Autorun is pressed again
        ' after this point.
        mChkrundoc = "N"
        ' Focus returns to TxtDocno. Leaving that box with text in it triggers ShowMaindata.
        TxtDocno.Focus()

    End Sub

    ''' <summary>
    ''' Marks the record for counter numbering, then shows the next number through Rundoc without
    ''' reserving it.
    ''' </summary>
    Private Sub BtnAutorun_Click(sender As System.Object, e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Call Rundoc()
        TxtDocno.Focus()
    End Sub

    ''' <summary>
    ''' Shows the next document number without advancing the counter. AddData re-reads the counter
    ''' and advances it when the record is saved.
    ''' </summary>
    Private Sub Rundoc()
        Dim cmd As New OleDbCommand
        Dim myReader As OleDbDataReader
        Dim mSql As String

        ' With myRunDoc "N" nothing is shown. AddData also skips numbering in that case, because
        ' it requires myRunDoc "Y".
        If myRunDoc = "N" Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Docno"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows = True Then
                ' Example: a counter of 41 displays Maindatadocref followed by RunDigit(42). If
                ' Docno has no row, TxtDocno is left unchanged.
                TxtDocno.Text = CStr(myReader.Item("Maindatadocref") & myModule.RunDigit(myReader.Item("Maindatadocrun") + 1))
            End If

            myConn.Close()
        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the Maindata row for TxtDocno and logs "D" in one transaction, after a permission
    ''' check, a non-empty number and a confirmation.
    ''' </summary>
    Private Sub DeleteData()
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim myReader As OleDbDataReader
        Dim myTrans As OleDbTransaction

        If mCandelete = False Then
            Exit Sub
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Existence is checked before the transaction starts. A missing number shows its own
            ' message and returns without any log entry.
            mSql = "Select * From Maindata  Where Docno=? "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myReader.Close()
                myConn.Close()
                Exit Sub
            End If
            myReader.Close()

            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Delete From Maindata "
            mSql = mSql & "Where Docno=? "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                ' Cleared because the existence query already bound @Docno. Without this, the
                ' delete would carry two parameters for its single marker.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' The delete and its log row commit together. If the log insert fails, the Catch rolls
            ' the delete back.
            Call SaveLog("D", myTrans)
            myTrans.Commit()

            ' The form is cleared after every successful delete, whatever the value of
            ' myClearText.
            Call ClearText()

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the number box loads a matching record. An unknown number leaves the typed fields in
    ''' place, so a new record can be entered under it.
    ''' </summary>
    Private Sub TxtDocno_Leave(sender As System.Object, e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            Call ShowMaindata(TxtDocno.Text)
        End If
    End Sub

    ''' <summary>
    ''' Copies one Maindata row into the entry fields. Each Show method follows the same pattern:
    ''' open myConn, read the first matching row, fill the boxes, close.
    ''' </summary>
    Private Sub ShowMaindata(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim myReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Maindata Where Docno=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                myReader = .ExecuteReader
            End With

            ' When no row matches, nothing on the form changes.
            myReader.Read()
            If myReader.HasRows = True Then
                TxtDocno.Text = CStr(myReader.Item("Docno"))
                TxtDays.DateTime = CDate(myReader.Item("Days"))
                TxtTimes.Text = CStr(myReader.Item("Times"))
                TxtBankcode.Text = CStr(myReader.Item("Bankcode"))
                TxtBankname.Text = CStr(myReader.Item("Bankname"))
                TxtBankbranch.Text = CStr(myReader.Item("Bankbranch"))
                TxtBankaccname.Text = CStr(myReader.Item("Bankaccname"))
                TxtBankaccno.Text = CStr(myReader.Item("Bankaccno"))

                ' The search-tab bank fields are filled as well, so a later SeekData searches this
                ' record's bank.
                TxtSeekBankcode.Text = CStr(myReader.Item("Bankcode"))
                TxtSeekBankname.Text = CStr(myReader.Item("Bankname"))
                TxtSeekBankbranch.Text = CStr(myReader.Item("Bankbranch"))
                TxtSeekBankaccname.Text = CStr(myReader.Item("Bankaccname"))
                TxtSeekBankaccno.Text = CStr(myReader.Item("Bankaccno"))

                ' This reverses the single-character Moneytype written by AddData and EditData.
                ' Example: a stored "3" selects index 2.
                ComboMoneytype.SelectedIndex = CInt(myReader.Item("Moneytype")) - 1
                TxtBankrecvname.Text = CStr(myReader.Item("Bankrecvname"))
                TxtBankrecvbranch.Text = CStr(myReader.Item("Bankrecvbranch"))
                TxtChequeday.DateTime = CDate(myReader.Item("Chequeday"))
                TxtChequeno.Text = CStr(myReader.Item("Chequeno"))
                If myReader.Item("Chequestatus") = "C" Then
                    CheckBoxChequestatus.Checked = True
                Else
                    CheckBoxChequestatus.Checked = False
                End If
                TxtAcccode.Text = CStr(myReader.Item("Acccode"))
                TxtAccdes.Text = CStr(myReader.Item("Accdes"))
                TxtAcctype.Text = CStr(myReader.Item("Acctype"))
                TxtPart1.Text = CStr(myReader.Item("Part1"))
                TxtPart2.Text = CStr(myReader.Item("Part2"))

                ' A Null in any column read here makes CStr, CDate or CDec throw. The Catch shows
                ' the message, and the fields after the failing one keep their earlier values.
                TxtRecvmoney.Value = CDec(myReader.Item("Recvmoney"))
                TxtComments.Text = CStr(myReader.Item("Comments"))

            End If


            myConn.Close()
        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub TxtAcccode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtAcccode.Leave
        If TxtAcccode.Text.Length > 0 Then
            Call ShowAcccode(TxtAcccode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the account code, description and type from Acccode. An unknown code leaves all
    ''' three boxes as they were.
    ''' </summary>
    Private Sub ShowAcccode(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim myReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Acccode Where Acccode=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Acccode", SeekCode)
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows = True Then
                TxtAcccode.Text = CStr(myReader.Item("Acccode"))
                TxtAccdes.Text = CStr(myReader.Item("Accdes"))
                TxtAcctype.Text = CStr(myReader.Item("Acctype"))

            End If


            myConn.Close()
        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub TxtBankcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtBankcode.Leave
        If TxtBankcode.Text.Length > 0 Then
            Call ShowBankcode(TxtBankcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills both the entry bank fields and their search-tab copies from Bankcode. An unknown code
    ''' changes nothing.
    ''' </summary>
    Private Sub ShowBankcode(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim myReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Bankcode Where Bankcode=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Bankcode", SeekCode)
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows = True Then
                TxtBankcode.Text = CStr(myReader.Item("Bankcode"))
                TxtBankname.Text = CStr(myReader.Item("Bankname"))
                TxtBankbranch.Text = CStr(myReader.Item("Bankbranch"))
                TxtBankaccname.Text = CStr(myReader.Item("Bankaccname"))
                TxtBankaccno.Text = CStr(myReader.Item("Bankaccno"))

                TxtSeekBankcode.Text = CStr(myReader.Item("Bankcode"))
                TxtSeekBankname.Text = CStr(myReader.Item("Bankname"))
                TxtSeekBankbranch.Text = CStr(myReader.Item("Bankbranch"))
                TxtSeekBankaccname.Text = CStr(myReader.Item("Bankaccname"))
                TxtSeekBankaccno.Text = CStr(myReader.Item("Bankaccno"))
            End If


            myConn.Close()
        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Prints this form's records for the date in TxtDays through the Stimulsoft report file. It
    ''' logs "P" and shows a message instead when that day has no rows.
    ''' </summary>
    Private Sub PrintData()
        Dim myAdapter As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim mSql As String
        Dim myReportName As String
        Dim mReport As StiReport = New StiReport
        Dim myTrans As OleDbTransaction

        If mCanprint = False Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Selects Chktype '1' rows for the single day in TxtDays, sorted by day, time and
            ' number. SeekDate supplies the date text placed in the query.
            mSql = "Select * From Maindata Where Days=" & SeekDate(TxtDays.DateTime) & " And Chktype='1' Order By Days,Times,Docno "
            myAdapter = New OleDbDataAdapter(mSql, myConn)
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Maindata")

            ' An empty day returns before the report file is loaded and before anything is logged.
            If myDataset.Tables("Maindata").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            myReportName = myReportPath & "\Rep_inmoneybyday.mrt"
            ' The transaction opens only after the data has been filled. Commit happens after Show
            ' returns, so a report that fails to load or compile leaves the log row uncommitted.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", myTrans)
            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(myReportName)
            mReport.Compile()
            ' Companyname, Printname and ShowCondition are report variables. They are filled from
            ' the shared company name, the user name and the chosen date text.
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport("ShowCondition") = "ประจำวันที่ : " & TxtDays.Text
            mReport.RegData(myDataset)
            mReport.Show()
            myTrans.Commit()
            myConn.Close()

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the report designer on the same .mrt file that PrintData uses, with sample data
    ''' registered, and logs "S".
    ''' </summary>
    Private Sub DesignReport()
        Dim myAdapter As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim mSql As String
        Dim myReportName As String
        Dim mReport As StiReport = New StiReport
        Dim myTrans As OleDbTransaction

        If mCandesign = False Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Unlike PrintData, this takes every Chktype '1' row with no date filter and no empty
            ' check, so the designer opens even when no rows exist.
            mSql = "Select * From Maindata Where Chktype='1' Order By Days,Times,Docno "
            myAdapter = New OleDbDataAdapter(mSql, myConn)
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Maindata")

            myReportName = myReportPath & "\Rep_inmoneybyday.mrt"
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("S", myTrans)
            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(myReportName)
            mReport.RegData(myDataset)
            ' Design blocks until the designer closes. The "S" log row is committed only after
            ' that.
            mReport.Design()
            myTrans.Commit()
            myConn.Close()

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The bank search dialog opens modally at a fixed position. Afterwards myFormParameterStrA is
    ''' looked up, and an empty value makes ShowBankcode return without querying.
    ''' </summary>
    Private Sub BtnSeekbank_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekbank.Click
        Dim f As New Frm_seekbankcode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        Call ShowBankcode(myFormParameterStrA)
    End Sub

    Private Sub BtnSeekacc_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekacc.Click
        Dim f As New Frm_seekacccode
        f.Location = New Point(159, 101)
        ' The account search dialog's type combo is set to index 1 before the dialog is shown.
        f.ComboAcctype.SelectedIndex = 1
        f.ShowDialog(Me)
        Call ShowAcccode(myFormParameterStrA)
    End Sub

    Private Sub BtnSeekdoc_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekdoc.Click
        Dim f As New Frm_seekinmoney
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        ' Loads the chosen document the same way leaving TxtDocno does, and leaves the form
        ' unchanged if the code is empty or unknown.
        Call ShowMaindata(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Uses the same bank dialog, but fills only the search-tab bank fields through
    ''' ShowBankSeekcode.
    ''' </summary>
    Private Sub BtnSeeksubbank_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeeksubbank.Click
        Dim f As New Frm_seekbankcode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        Call ShowBankSeekcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Fills only the search-tab bank fields, so the bank on the record being edited is never
    ''' touched.
    ''' </summary>
    Private Sub ShowBankSeekcode(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim mSql As String
        Dim myReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mSql = "Select * From Bankcode Where Bankcode=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Bankcode", SeekCode)
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows = True Then
                TxtSeekBankcode.Text = CStr(myReader.Item("Bankcode"))
                TxtSeekBankname.Text = CStr(myReader.Item("Bankname"))
                TxtSeekBankbranch.Text = CStr(myReader.Item("Bankbranch"))
                TxtSeekBankaccname.Text = CStr(myReader.Item("Bankaccname"))
                TxtSeekBankaccno.Text = CStr(myReader.Item("Bankaccno"))

            End If


            myConn.Close()
        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Lets a typed search bank code be checked against Bankcode without opening the dialog.
    ''' </summary>
    Private Sub TxtSeekBankcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtSeekBankcode.Leave
        If TxtSeekBankcode.Text.Length > 0 Then
            Call ShowBankSeekcode(TxtSeekBankcode.Text)
        End If
    End Sub

    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Loads this form's rows for one bank between two dates into the grid on the search tab.
    ''' </summary>
    Private Sub SeekData()
        Dim myAdapter As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim mSql As String = ""

        ' The dates are placed in the text through SeekDate, and the bank code is the only ?
        ' marker, so exactly one parameter is added. Example: begin and end both set to today
        ' return today's rows for that bank. An empty TxtSeekBankcode matches only rows whose
        ' Bankcode is an empty string.
        mSql = "Select * From Maindata Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
        mSql = mSql & "And Chktype='1' And Bankcode=? Order By Days,Times,Docno "

        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            myAdapter = New OleDbDataAdapter(mSql, myConn)
            myAdapter.SelectCommand.Parameters.AddWithValue("@Bankcode", TxtSeekBankcode.Text)
            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Maindata")
            ' Each search binds a new table, replacing whatever the grid showed before.
            GridControl.DataSource = myDataset.Tables("Maindata")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub GridView_DoubleClick(sender As Object, e As System.EventArgs) Handles GridView.DoubleClick
        Dim myCode As String
        ' Any exception while reading the focused row is swallowed, and the double-click then does
        ' nothing.
        Try
            ' The cell value is trimmed only to test for blank. ShowMaindata receives the
            ' untrimmed value.
            myCode = Trim(GridView.GetFocusedRowCellValue("Docno").ToString)
            If myCode.Length > 0 Then
                Call ShowMaindata(CStr(GridView.GetFocusedRowCellValue("Docno")))
                TabControl.SelectedIndex = 0
            End If
        Catch
        End Try
    End Sub
End Class
