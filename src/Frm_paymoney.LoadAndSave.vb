' Runs a payment-entry form backed by an OLE DB database. On load it reads the current user's
' rights for this form from the Permission table, disables toolbar items to match, and resets
' every input. Saving looks up the entered document number in Maindata and branches to AddData for
' a new number or EditData for an existing one. AddData validates and confirms, then in one
' transaction optionally takes the next running number from Docno, inserts the Maindata row and
' writes a Programlog entry through SaveLog. The permission flags set at load later gate SaveData
' and AddData, and every database step reuses the shared myConn.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar

Partial Public Class Frm_paymoney
    Inherits System.Windows.Forms.Form

#Region "Key Press Form"
    Private Sub Frm_paymoney_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tooltip on button 
        ToolTip.SetToolTip(Me.BtnSeekacc, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(Me.BtnSeekdoc, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(Me.BtnSeeksubbank, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(Me.BtnPrintcheque, "พิมพ์เช็ค")
        ToolTip.SetToolTip(Me.BtnAutorun, "Running")

        ' Permissions are read before ClearText, so a user without the open right already has the
        ' close queued. ClearText also puts the focus on the document number.
        Call CleckPermission()
        Call ClearText()
        TabControl.SelectedIndex = 0

    End Sub

    Private Sub Frm_paymoney_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move the focus forward by simulating Tab, and Up moves it back with
        ' Shift+Tab. The function keys run the same actions as the toolbar buttons.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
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

    Private Sub Frm_paymoney_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled
        ' here and is not passed on to the focused control as well.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Reads one Permission row for myUserCode and this form. If no row matches, the m-flags keep
    ''' whatever values they already held and no toolbar item is disabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mSql As String
        Dim cmd As New OleDbCommand
        Dim myName As String = "Frm_paymoney"
        Dim Dr As OleDbDataReader
        Dim Ex As Exception
        Try
            With myConn
                ' ConnectionString can only be changed while the connection is closed, so an open
                ' myConn is closed first and then reopened with myStrConn.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Check Permission
            mSql = "Select * From Permission Where Personcode=? "
            ' The form name is a fixed literal, so it does not follow Me.Name.
            mSql = mSql & "And Formname='" & myName & "'"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                Dr = .ExecuteReader
            End With
            With Dr
                ' Only the first matching row is used. HasRows is checked after Read, so an empty
                ' result skips every flag assignment.
                .Read()
                If .HasRows Then
                    mCanopen = CBool(Dr.Item("Canopen"))
                    mCanadd = CBool(Dr.Item("Canadd"))
                    mCanedit = CBool(Dr.Item("Canedit"))
                    mCandelete = CBool(Dr.Item("Candelete"))
                    mCanprint = CBool(Dr.Item("Canprint"))
                    mCandesign = CBool(Dr.Item("Candesign"))

                    'Add
                    If mCanadd = False And mCanedit = False Then
                        ' Save stays enabled if either add or edit is allowed, because SaveData
                        ' itself chooses between the two.
                        ToolStripSave.Enabled = False
                    End If
                    'Delete
                    If mCandelete = False Then
                        ToolStripDel.Enabled = False
                    End If
                    'Preview
                    If mCanprint = False Then
                        ToolStripPrint.Enabled = False
                    End If
                    'Design
                    If mCandesign = False Then
                        ToolStripDesign.Enabled = False
                    End If
                    'Open
                    If mCanopen = False Then
                        myConn.Close()
                        ' The close is queued with BeginInvoke, so it runs after the Load handler
                        ' has finished instead of while the form is still loading.
                        Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                    End If
                End If
            End With
            myConn.Close()
        Catch Ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

#Region "Toolbar menu and Keydown design"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets every input to its blank or default state, with dates set to today and the time taken
    ''' from Timenow. mChkrundoc is set back to "N", so the next AddData does not auto-number unless
    ''' something sets it to "Y" again.
    ''' </summary>
    Private Sub ClearText()
        TxtDocno.Text = ""
        TxtDays.DateTime = Now.Date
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
        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date

        ' SelectedIndex 0 needs each combo to hold at least one item, otherwise setting it throws.
        ComboMoneytype.SelectedIndex = 0
        TxtChequeday.DateTime = Now.Date
        TxtChequeno.Text = ""
        CheckBoxChequestatus.Checked = True
        CheckBoxAcpayeeonly.Checked = False
        CheckBoxAddline.Checked = False
        'เอาเป็น Priority ของ Program 
        CheckBoxDatetype.Checked = False
        ComboPrinttype.SelectedIndex = 0

        TxtAcccode.Text = ""
        TxtAccdes.Text = ""
        TxtAcctype.Text = ""
        TxtPart1.Text = ""
        TxtPart2.Text = ""
        TxtPaymoney.Value = 0
        TxtComments.Text = ""

        TxtRcode.Text = ""
        TxtRtitle.Text = ""
        TxtRname.Text = ""
        TxtFilepath.Text = ""
        mChkrundoc = "N"

        CheckBoxDesign.Checked = False
        TxtDocno.Focus()
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Chooses between insert and update by whether TxtDocno already exists in Maindata. Any
    ''' failure, including one raised inside AddData or EditData outside their own handlers, is
    ''' shown here, and Finally closes myConn.
    ''' </summary>
    Private Sub SaveData()
        'Check Resource 
        Dim mSql As String
        Dim cmd As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim Ex As Exception

        Try
            ' Returns quietly, with no message, when the user has neither the add right nor the
            ' edit right.
            If mCanadd = False And mCanedit = False Then Exit Sub
            cmd = New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Check Resource 
            mSql = "Select * From Maindata Where Docno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Dr = .ExecuteReader
            End With
            With Dr
                .Read()
                ' The reader is closed before branching, because the called method reuses myConn
                ' for its own commands.
                If Not .HasRows Then
                    Call .Close()
                    Call AddData()
                Else
                    Call .Close()
                    Call EditData()
                End If
            End With
        Catch Ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the caller's connection and transaction, so the log row is committed or rolled back
    ''' together with the data change. OLE DB binds "?" placeholders by position, not by name, so
    ''' Refdoc must be added first and Usercode last.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim cmd As New OleDbCommand
        Dim mProgName As String = Me.Text
        Dim mFormName As String = Me.Name
        Dim mSql As String

        mSql = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mSql = mSql & " Values ('" & mProgName & "',"
        mSql = mSql & "'" & mFormName & "',"
        mSql = mSql & "?,"
        ' The date goes through CheckDate and the time through Timenow. Both are built into the
        ' SQL text rather than passed as parameters.
        mSql = mSql & "'" & CheckDate(Now) & "',"
        mSql = mSql & "'" & Timenow() & "',"
        mSql = mSql & "'" & mEventtype & "',"
        mSql = mSql & "?)"
        With cmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = Trx
            .Parameters.AddWithValue("@Refdoc", TxtDocno.Text)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub

#End Region

#Region "Record add data"
    ''' <summary>
    ''' Checks run in this order: add right, document number, bank code, amount, then user
    ''' confirmation. Only after all of them pass is the connection opened and a transaction
    ''' started.
    ''' </summary>
    Private Sub AddData()
        Dim mSql As String
        Dim mRunno As Integer
        Dim cmd As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim Trx As OleDbTransaction
        Dim Ex As Exception

        If mCanadd = False Then Exit Sub
        cmd = New OleDbCommand
        ' An empty document number is rejected even when auto-numbering would replace it later, so
        ' the user must type something first.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TxtBankcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Only an amount of exactly zero is rejected, so a negative value passes this check.
        If TxtPaymoney.Value = 0 Then
            MessageBox.Show("ไม่มีการป้อนจำนวนเงิน โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            'Open conncetion
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Everything from the counter update to the log insert shares this transaction, so a
            ' failure at any step undoes the increment as well.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'Update Docno Table
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    'Check Autonumber Document
                    mSql = "Select * From Docno"
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = Trx
                        Dr = .ExecuteReader
                    End With
                    With Dr
                        .Read()
                        If .HasRows = True Then
                            ' The new number is the stored prefix followed by RunDigit of the
                            ' counter plus one. For example, Maindatadocref "PV" with
                            ' Maindatadocrun 41 gives "PV" & RunDigit(42), and the counter is then
                            ' written back as 42.
                            TxtDocno.Text = Dr.Item("Maindatadocref") & RunDigit(Dr.Item("Maindatadocrun") + 1)
                            mRunno = Dr.Item("Maindatadocrun")
                            mRunno = mRunno + 1
                            ' The reader must be closed before another command runs on the same
                            ' connection. The second Close below covers the case where no row was
                            ' found.
                            .Close()
                            ' The Select reads only the first Docno row, and this Update has no
                            ' Where clause.
                            mSql = "Update Docno Set Maindatadocrun=" & mRunno & ""
                            With cmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                .Transaction = Trx
                                .ExecuteNonQuery()
                            End With
                        End If
                        .Close()
                    End With
                End If
            End If
            'Insert Maindata table
            mSql = "Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Bankname,Bankbranch,Bankaccname,"
            mSql = mSql & "Bankaccno,Moneytype,Bankrecvname,Bankrecvbranch,Chequeday,ChequeNo,Chequestatus,Rcode,"
            mSql = mSql + "Rtitle,Rname,Acccode,Accdes,Acctype,Part1,Part2,Recvmoney,Paymoney,Acpayeeonly,Addline,Comments,Printtype,Usercode)"
            mSql = mSql & " Values (?,"
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql & " ?,"
            mSql = mSql + " '2',"
            mSql = mSql + " ?,"
            mSql = mSql + " ?,"
            mSql = mSql + " ?,"
            mSql = mSql + " ?,"
            mSql = mSql + " ?,"
            mSql = mSql + " ?,"
            mSql = mSql + " '',"
            mSql = mSql + " '',"
            mSql = mSql & " '" & CheckDate(TxtChequeday.DateTime) & "',"
            mSql = mSql & " ?,"
            If CheckBoxChequestatus.Checked = True Then
                mSql = mSql + " 'C',"
            Else
                mSql = mSql + " 'N',"
            End If
            mSql = mSql + " ?,"
            mSql = mSql + " ?,"
            mSql = mSql + " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & " " & 0 & ","
            mSql = mSql & " " & TxtPaymoney.Value & ","
            If CheckBoxAcpayeeonly.Checked = True Then
                mSql = mSql + " 'Y',"
            Else
                mSql = mSql + " 'N',"
            End If
            If CheckBoxAddline.Checked = True Then
                mSql = mSql + " 'Y',"
            Else
                mSql = mSql + " 'N',"
            End If
            mSql = mSql + " ?,"
            mSql = mSql & " ?,"
            mSql = mSql & "?)"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = Trx
                ' cmd may still hold parameters from earlier use, so they are cleared. Positional
                ' binding would otherwise shift every value.
                .Parameters.Clear()
                ' The order of these AddWithValue calls must match the order of the "?" marks in
                ' the Insert text: Docno, Times, five bank fields, Moneytype, ChequeNo, eight
                ' receiver and account fields, then Comments, Printtype and Usercode.
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                .Parameters.AddWithValue("@Bankname", TxtBankname.Text)
                .Parameters.AddWithValue("@Bankbranch", TxtBankbranch.Text)
                .Parameters.AddWithValue("@Bankaccname", TxtBankaccname.Text)
                .Parameters.AddWithValue("@Bankaccno", TxtBankaccno.Text)
                ' Only the first character of the combo text is stored, so every list entry must
                ' begin with its code digit.
                .Parameters.AddWithValue("@Moneytype", Mid(ComboMoneytype.Text, 1, 1))
                .Parameters.AddWithValue("@ChequeNo", TxtChequeno.Text)
                .Parameters.AddWithValue("@Rcode", TxtRcode.Text)
                .Parameters.AddWithValue("@Rtitle", TxtRtitle.Text)
                .Parameters.AddWithValue("@Rname", TxtRname.Text)
                .Parameters.AddWithValue("@Acccode", TxtAcccode.Text)
                .Parameters.AddWithValue("@Accdes", TxtAccdes.Text)
                .Parameters.AddWithValue("@Acctype", TxtAcctype.Text)
                .Parameters.AddWithValue("@Part1", TxtPart1.Text)
                .Parameters.AddWithValue("@Part2", TxtPart2.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Printtype", ComboPrinttype.Text)
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .ExecuteNonQuery()
            End With
            ' The log entry with event "A" is written inside the same transaction, before Commit.
            Call SaveLog("A", Trx)
            Trx.Commit()

            ' The inputs are reset after a save only when the global myClearText is "Y". Otherwise
            ' the saved values stay on screen.
            If myClearText = "Y" Then
                Call ClearText()
            End If

        Catch Ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback has its own Try because it can fail too, for example when Trx was never
            ' assigned or the connection has dropped. Its error is swallowed, so the message above
            ' is the only one shown.
            Try
                Trx.Rollback()
            Catch

            End Try
        Finally
            ' myConn is closed on every path, including after a failed rollback.
            myConn.Close()
        End Try
    End Sub

#End Region

End Class
