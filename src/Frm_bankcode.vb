''' <summary>
''' Maintains bank records in the Bankcode table over the shared OleDb connection, and manages the
''' cheque layout file for each bank, which the Stimulsoft designer and viewer open. Every database
''' method sets myStrConn on myConn, opens it, runs commands with positional ? placeholders and
''' closes it again, so no method relies on a connection another one left open. On load, the
''' Permission table sets the six m-flags, and each action method checks its flag before doing
''' anything. Toolbar buttons, function keys and the Leave event all reach the same methods. Saving
''' looks the code up to choose between insert and update, then copies a template to create the
''' cheque form file if it does not exist yet.
''' </summary>
Public Class Frm_bankcode

    ''' <summary>
    ''' Each flag starts True, so when no Permission row exists for this user and form, every action
    ''' stays allowed. CleckPermission overwrites all six from the database, and SaveData, AddData,
    ''' EditData, DeleteData, PrintData and DesignReport each test their own flag.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab, which moves focus between fields with the
    ''' keyboard. Each of these returns early, so the function-key tests below are never reached for
    ''' those keys.
    ''' </summary>
    Private Sub Frm_bankcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        ' F2 to F6 call the same methods as the toolbar. Each of those methods checks its own
        ' permission flag, so a toolbar button disabled by CleckPermission does not leave its
        ' hotkey working. ClearText has no flag, and F9 closes the form.
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    Private Sub Frm_bankcode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character as handled stops it from reaching the focused control after
        ' KeyDown has already turned the key into a Tab.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_bankcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSendmail, "ส่ง E-Mail")
        ToolTip.SetToolTip(BtnWeb, "เปิด Web Site")
        ToolTip.SetToolTip(BtnOpen, "ค้นหาแบบฟอร์มเช็ค")
        ToolTip.SetToolTip(BtnGen, "สร้างแบบฟอร์มเช็ค")

        'ตรวจสอบสิทธิ์การใช้งานเมนู
        CleckPermission()

        ' Runs after the permission check. It empties every field and the date-type checkbox and
        ' leaves focus on the code box.
        ClearText()
    End Sub

    ''' <summary>
    ''' Reads the Permission row for myUserCode and this form's name, and only the first matching
    ''' row is used. Save is disabled only when both add and edit are denied, because one Save
    ''' action serves both and the choice is made later in SaveData.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mComm As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mFormname As String = "Frm_bankcode"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                'อ่านข้อมูล
                mSQL = "Select * From Permission Where Personcode=? "
                mSQL = mSQL & "And Formname=?"
                With mComm
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Parameters.AddWithValue("@Personcode", myUserCode)
                    .Parameters.AddWithValue("@Formname", mFormname)
                    .Connection = myConn
                    mReader = .ExecuteReader
                End With
                ' Read moves to the first row, and HasRows says whether the query matched
                ' anything. The columns are read only when it did.
                mReader.Read()
                If mReader.HasRows Then
                    ' Each column value is converted to Boolean when it is assigned to its flag.
                    mCanopen = mReader.Item("Canopen")
                    mCanadd = mReader.Item("Canadd")
                    mCanedit = mReader.Item("Canedit")
                    mCandelete = mReader.Item("Candelete")
                    mCanprint = mReader.Item("Canprint")
                    mCandesign = mReader.Item("Candesign")
                    If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                    If mCandelete = False Then ToolStripDel.Enabled = False
                    If mCanprint = False Then ToolStripPrint.Enabled = False
                    If mCandesign = False Then ToolStripDesign.Enabled = False
                    ' The close is posted with BeginInvoke, so it runs from the message loop after
                    ' Load returns rather than inside it. The connection is closed first.
                    If mCanopen = False Then myConn.Close() : Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                   MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' A blank or all-space code makes SaveData exit without a message. Otherwise a blank file path
    ''' is filled with the default name; for code B01 that is myDesignPath &amp; "\CF-B01.mrt". The
    ''' untrimmed text is used as the key for the lookup. When no row matches, control passes to
    ''' AddData, and otherwise to EditData.
    ''' </summary>
    Private Sub SaveData()
        Dim mComm As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim mReader As OleDb.OleDbDataReader
        Try
            ' Whether this is an add or an edit is only known after the lookup, so this exits only
            ' when both are denied. A single denied mode is enforced inside AddData or EditData,
            ' which then return silently.
            If mCanadd = False And mCanedit = False Then
                Exit Sub
            End If
            If Trim(TxtBankcode.Text).Length > 0 Then
                If Trim(TxtFilepath.Text).Length = 0 Then
                    TxtFilepath.Text = myDesignPath & "\CF-" & TxtBankcode.Text & ".mrt"
                End If
            Else
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                'อ่านข้อมูล
                mSQL = "Select * From Bankcode Where Bankcode=? "
                With mComm
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                    .Connection = myConn
                    mReader = .ExecuteReader
                End With
                ' The reader is closed before handing over, because AddData and EditData close and
                ' reopen the same myConn themselves.
                mReader.Read()
                If mReader.HasRows = False Then
                    mReader.Close()
                    AddData()
                Else
                    mReader.Close()
                    EditData()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' AddData and EditData have already closed the connection by this point. Closing an
            ' OleDbConnection that is already closed has no effect.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the current field values as a new row after a Yes/No confirmation. The insert runs
    ''' inside a ReadCommitted transaction.
    ''' </summary>
    Private Sub AddData()
        Dim mComm As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim myTrans As OleDb.OleDbTransaction
        If mCanadd = False Then
            Exit Sub
        End If
        If TxtBankcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", _
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'เพิ่มข้อมูล
            mSQL = "Insert Into Bankcode (Bankcode,Bankname,Bankbranch,Bankaccname,Bankaccno,Bankacctype,Bankaddr1,Bankaddr2,"
            mSQL = mSQL & "Banktel,Bankfax,Bankmail,Bankweb,Contactname,Filepath)"
            ' There are fourteen columns and fourteen ? placeholders. OleDb binds parameters by
            ' position, not by their @ names, so the AddWithValue calls below must stay in the
            ' same order as the column list.
            mSQL = mSQL & " Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                .Parameters.AddWithValue("@Bankname", TxtBankname.Text)
                .Parameters.AddWithValue("@Bankbranch", TxtBankbranch.Text)
                .Parameters.AddWithValue("@Bankaccname", TxtBankaccname.Text)
                .Parameters.AddWithValue("@Bankaccno", TxtBankaccno.Text)
                .Parameters.AddWithValue("@Bankacctype", TxtBankacctype.Text)
                .Parameters.AddWithValue("@Bankaddr1", TxtBankaddr1.Text)
                .Parameters.AddWithValue("@Bankaddr2", TxtBankaddr2.Text)
                .Parameters.AddWithValue("@Banktel", TxtBanktel.Text)
                .Parameters.AddWithValue("@Bankfax", TxtBankfax.Text)
                .Parameters.AddWithValue("@Bankmail", TxtBankmail.Text)
                .Parameters.AddWithValue("@Bankweb", TxtBankweb.Text)
                .Parameters.AddWithValue("@Contactname", TxtContactname.Text)
                .Parameters.AddWithValue("@Filepath", TxtFilepath.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            ' The cheque form file is created only after the commit. CeateChequeForm catches its
            ' own errors, so a file failure does not reach the Catch below and the saved row is
            ' kept.
            myTrans.Commit()
            CeateChequeForm("A")
            ' When myClearText is "Y", the form is emptied after saving. Any other value keeps the
            ' entered data on screen.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' myTrans is still Nothing if opening the connection or BeginTransaction failed, so
            ' the Rollback is wrapped in its own Try and any failure there is ignored.
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates every column except the key, for the row matching the code. The update runs inside a
    ''' transaction after a Yes/No confirmation.
    ''' </summary>
    Private Sub EditData()
        Dim mComm As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim myTrans As OleDb.OleDbTransaction
        If mCanedit = False Then
            Exit Sub
        End If
        If TxtBankcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", _
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'แก้ไขข้อมูล
            mSQL = "Update Bankcode Set Bankname=?,"
            mSQL = mSQL & " Bankbranch=?,"
            mSQL = mSQL & " Bankaccname=?,"
            mSQL = mSQL & " Bankaccno=?,"
            mSQL = mSQL & " Bankacctype=?,"
            mSQL = mSQL & " Bankaddr1=?,"
            mSQL = mSQL & " Bankaddr2=?,"
            mSQL = mSQL & " Banktel=?,"
            mSQL = mSQL & " Bankfax=?,"
            mSQL = mSQL & " Bankmail=?,"
            mSQL = mSQL & " Bankweb=?,"
            ' The Filepath placeholder is added only when a path is present, and the parameter
            ' below uses the same test, so placeholders and parameters stay aligned. That gives 14
            ' with a path and 13 without, with Bankcode always last for the Where clause. A blank
            ' path leaves the stored Filepath unchanged.
            If Trim(TxtFilepath.Text).Length > 0 Then
                mSQL = mSQL & " Filepath=?,"
            End If
            mSQL = mSQL & " Contactname=? "
            mSQL = mSQL & "Where Bankcode=? "
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@Bankname", TxtBankname.Text)
                .Parameters.AddWithValue("@Bankbranch", TxtBankbranch.Text)
                .Parameters.AddWithValue("@Bankaccname", TxtBankaccname.Text)
                .Parameters.AddWithValue("@Bankaccno", TxtBankaccno.Text)
                .Parameters.AddWithValue("@Bankacctype", TxtBankacctype.Text)
                .Parameters.AddWithValue("@Bankaddr1", TxtBankaddr1.Text)
                .Parameters.AddWithValue("@Bankaddr2", TxtBankaddr2.Text)
                .Parameters.AddWithValue("@Banktel", TxtBanktel.Text)
                .Parameters.AddWithValue("@Bankfax", TxtBankfax.Text)
                .Parameters.AddWithValue("@Bankmail", TxtBankmail.Text)
                .Parameters.AddWithValue("@Bankweb", TxtBankweb.Text)
                If Trim(TxtFilepath.Text).Length > 0 Then
                    .Parameters.AddWithValue("@Filepath", TxtFilepath.Text)
                End If
                .Parameters.AddWithValue("@Contactname", TxtContactname.Text)
                .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' Mode "E" keeps an existing cheque form file without a warning. A missing file is
            ' still copied from the template.
            CeateChequeForm("E")
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets only the on-screen fields and the checkbox. The database and the cheque form file are
    ''' not touched, and no permission is required.
    ''' </summary>
    Private Sub ClearText()
        TxtBankcode.Text = ""
        TxtBankname.Text = ""
        TxtBankaccname.Text = ""
        TxtBankaccno.Text = ""
        TxtBankacctype.Text = ""
        TxtBankbranch.Text = ""
        TxtBankaddr1.Text = ""
        TxtBankaddr2.Text = ""
        TxtBanktel.Text = ""
        TxtBankfax.Text = ""
        TxtBankmail.Text = ""
        TxtBankweb.Text = ""
        TxtContactname.Text = ""
        TxtFilepath.Text = ""
        CheckBoxDatetype.Checked = False
        TxtBankcode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the row for the entered code after a confirmation. It first checks that the row
    ''' exists, so a missing code gives a warning instead of an empty delete.
    ''' </summary>
    Private Sub DeleteData()
        Dim mComm As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim mReader As OleDb.OleDbDataReader
        Dim myTrans As OleDb.OleDbTransaction
        If mCandelete = False Then
            Exit Sub
        End If
        If TxtBankcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", _
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'ตรวจสอบข้อมูล
            mSQL = "Select * From Bankcode  Where Bankcode=? "
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                .Connection = myConn
                mReader = .ExecuteReader
            End With
            ' On a missing row, the reader and connection are closed here before Exit Sub. The
            ' Finally block closes the connection again, which does nothing more.
            mReader.Read()
            If mReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", _
                              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mReader.Close()
                myConn.Close()
                Exit Sub
            End If
            mReader.Close()
            ' The transaction begins only after the reader is closed, because the same connection
            ' carries both the lookup and the delete.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'ลบข้อมูล
            mSQL = "Delete From Bankcode "
            mSQL = mSQL & "Where Bankcode=? "
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                ' mComm still holds the @Bankcode parameter from the Select. Without clearing it,
                ' the Delete would carry two parameters for its single placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' Only the database row is removed, and the cheque form file named in Filepath stays
            ' on disk. The form is cleared whatever myClearText holds.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim mFrmSeek As New Frm_seekbankcode
        mFrmSeek.Location = New System.Drawing.Point(159, 101)
        mFrmSeek.ShowDialog(Me)
        ' After the modal search dialog closes, the code left in myFormParameterStrA is loaded. An
        ' empty value makes ShowBankcode return without changing anything.
        ShowBankcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Copies every column of the matching row into the text boxes. When no row matches, all boxes
    ''' keep their current contents, and CheckBoxDatetype is never changed here.
    ''' </summary>
    Private Sub ShowBankcode(ByVal SeekCode As String)
        Dim mComm As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim mReader As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                'อ่านข้อมูล
                mSQL = "Select * From Bankcode Where Bankcode=?"
                With mComm
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Parameters.AddWithValue("@Bankcode", SeekCode)
                    .Connection = myConn
                    mReader = .ExecuteReader
                End With
                mReader.Read()
                If mReader.HasRows Then
                    TxtBankcode.Text = mReader.Item("Bankcode")
                    TxtBankname.Text = mReader.Item("Bankname")
                    TxtBankbranch.Text = mReader.Item("Bankbranch")
                    TxtBankaccname.Text = mReader.Item("Bankaccname")
                    TxtBankaccno.Text = mReader.Item("Bankaccno")
                    TxtBankacctype.Text = mReader.Item("Bankacctype")
                    TxtBankaddr1.Text = mReader.Item("Bankaddr1")
                    TxtBankaddr2.Text = mReader.Item("Bankaddr2")
                    TxtBanktel.Text = mReader.Item("Banktel")
                    TxtBankfax.Text = mReader.Item("Bankfax")
                    TxtBankmail.Text = mReader.Item("Bankmail")
                    TxtBankweb.Text = mReader.Item("Bankweb")
                    TxtContactname.Text = mReader.Item("Contactname")
                    TxtFilepath.Text = mReader.Item("Filepath")
                End If
                myConn.Close()
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Reports all bank rows ordered by code, using the Rep_bankcode.mrt template under
    ''' myReportPath. An empty table gives a warning and no report is shown.
    ''' </summary>
    Private Sub PrintData()
        Dim mDa As OleDb.OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mSQL As String

        Dim mDesignFilename As String

        If mCanprint = False Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Bankcode Order By Bankcode"
            mDa = New OleDb.OleDbDataAdapter(mSQL, myConn)
            mDs = New DataSet
            mDa.Fill(mDs, "Bankcode")

            If mDs.Tables("Bankcode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", _
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            mDesignFilename = myReportPath & "\Rep_bankcode.mrt"

            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mDesignFilename)
            ' The template is compiled before the Companyname and Printname values are set. After
            ' that the data set is registered and the viewer is opened.
            mReport.Compile()
            mReport.Item("Companyname") = myCompanyName
            mReport.Item("Printname") = myUserName
            mReport.RegData(mDs)
            mReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Loads the same data and template as PrintData but opens the designer. It skips Compile, the
    ''' report values and the empty-table check, so it opens even when Bankcode has no rows.
    ''' </summary>
    Private Sub DesignReport()
        Dim mDa As OleDb.OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mSQL As String

        Dim mDesignFilename As String

        If mCandesign = False Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Bankcode Order By Bankcode"
            mDa = New OleDb.OleDbDataAdapter(mSQL, myConn)
            mDs = New DataSet
            mDa.Fill(mDs, "Bankcode")
            mDesignFilename = myReportPath & "\Rep_bankcode.mrt"
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mDesignFilename)
            mReport.RegData(mDs)
            mReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands a mailto: URI to the shell, which opens the default mail handler. Any failure is
    ''' swallowed without a message.
    ''' </summary>
    Private Sub BtnSendmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendmail.Click
        If Trim(TxtBankmail.Text).Length = 0 Then
            Exit Sub
        End If
        Try
            System.Diagnostics.Process.Start("mailto:" & TxtBankmail.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeb.Click
        If Trim(TxtBankweb.Text).Length = 0 Then
            Exit Sub
        End If
        Try
            Dim mUrl As String = Trim(TxtBankweb.Text)
            If Not (mUrl.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Or mUrl.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) Then
                mUrl = "http://" & mUrl
            End If
            System.Diagnostics.Process.Start(mUrl)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cheque layout file named in TxtFilepath in the designer. The preview uses one row
    ''' of fixed sample values, so the layout can be edited against realistic data.
    ''' </summary>
    Private Sub BtnDesignCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesignCheque.Click
        Dim mDa As OleDb.OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mSQL As String
        Dim mDt As DataTable
        Dim mDr As DataRow

        Dim mDesignFilename As String

        If Trim(TxtBankcode.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "Message", _
                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Exit Sub inside the Try still runs the Finally block, which restores the cursor and
            ' closes the connection opened just above.
            If Trim(TxtFilepath.Text).Length = 0 Then
                MessageBox.Show("ไม่พบฟอร์มการพิมพ์เช็ค โปรดตรวจสอบ ! ", "Message", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' This query supplies the MainData column layout that NewRow follows. The sample row
            ' is added to whatever rows the query returned.
            mSQL = "Select * From MainData Where Docno='Blank'"
            mDa = New OleDb.OleDbDataAdapter(mSQL, myConn)
            mDs = New DataSet
            mDa.Fill(mDs, "Maindata")
            mDt = mDs.Tables("Maindata")
            mDr = mDt.NewRow
            mDr.Item("Days") = Now.Date
            mDr.Item("Rtitle") = "ห.จ.ก"
            mDr.Item("Rname") = "สมมติ การค้า"
            mDr.Item("Paymoney") = 25900.75
            ' Formatting 25900.75 with "##,##0.00" gives "25,900.75", so Part1 holds "= 25,900.75
            ' =".
            mDr.Item("Part1") = "= " & Format(25900.75, "##,##0.00") & " ="
            ' The Bankname column receives a bitmap path under myDesignPath, not a bank name.
            mDr.Item("Bankname") = myDesignPath & "\aconly.bmp"
            mDr.Item("Addline") = "Y"
            mDt.Rows.Add(mDr)
            mDesignFilename = TxtFilepath.Text

            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mDesignFilename)
            mReport.Compile()
            ' The Baht report value is set after Compile. It wraps the ThaiBaht result for the
            ' same sample amount in parentheses.
            mReport.Item("Baht") = "( " & ThaiBaht(25900.75) & " )"
            mReport.RegData(mDs)
            mReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the code box with text loads that bank's row. A code that is not found leaves the
    ''' other fields as they were, so a later save would store those values under the new code.
    ''' </summary>
    Private Sub TxtBankcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBankcode.Leave
        If TxtBankcode.Text.Length > 0 Then
            ShowBankcode(TxtBankcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' mMode is untyped, so it is an Object compared with "A". The template myDesignPath\temp.mrt
    ''' is copied to the path in TxtFilepath. Errors are shown here and are not passed back to the
    ''' caller.
    ''' </summary>
    Private Sub CeateChequeForm(ByVal mMode)
        Dim mOldfile As String
        Dim mNewfile As String
        Try
            If TxtFilepath.Text.Length = 0 Then
                MessageBox.Show("ไม่พบฟอร์มพิมพ์เช็คที่ต้องการสร้าง ! ", "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            mOldfile = myDesignPath & "\temp.mrt"
            mNewfile = TxtFilepath.Text
            ' The existence check comes first because CopyFile without overwrite raises an error
            ' when the target exists. An existing file is never replaced; mode "A" warns about it
            ' and any other mode stays silent.
            If My.Computer.FileSystem.FileExists(mNewfile) = True Then
                If mMode = "A" Then
                    MessageBox.Show("แบบฟอร์มนี้มีอยู่แล้ว โปรดตรวจสอบ ! ", "Message", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                My.Computer.FileSystem.CopyFile(mOldfile, mNewfile)
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                         MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the cheque layout in the viewer, using the same sample row and Baht value as
    ''' BtnDesignCheque.
    ''' </summary>
    Private Sub BtnShowCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowCheque.Click
        Dim mDa As OleDb.OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mSQL As String
        Dim mDt As DataTable
        Dim mDr As DataRow

        Dim mDesignFilename As String

        If Trim(TxtBankcode.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "Message", _
                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If Trim(TxtFilepath.Text).Length = 0 Then
                MessageBox.Show("ไม่พบฟอร์มการพิมพ์เช็ค โปรดตรวจสอบ ! ", "Message", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            mSQL = "Select * From MainData Where Docno='Blank'"
            mDa = New OleDb.OleDbDataAdapter(mSQL, myConn)
            mDs = New DataSet
            mDa.Fill(mDs, "Maindata")
            mDt = mDs.Tables("Maindata")
            mDr = mDt.NewRow
            mDr.Item("Days") = Now.Date
            mDr.Item("Rtitle") = "ห.จ.ก"
            mDr.Item("Rname") = "สมมติ การค้า"
            mDr.Item("Paymoney") = 25900.75
            mDr.Item("Part1") = "= " & Format(25900.75, "##,##0.00") & " ="
            mDr.Item("Bankname") = myDesignPath & "\aconly.bmp"
            mDr.Item("Addline") = "Y"
            mDt.Rows.Add(mDr)
            mDesignFilename = TxtFilepath.Text

            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mDesignFilename)
            mReport.Compile()
            mReport.Item("Baht") = "( " & ThaiBaht(25900.75) & " )"
            ' A checked CheckBoxDatetype sets Printdatetype to "0", and an unchecked one sets it
            ' to "1".
            If CheckBoxDatetype.Checked = True Then
                mReport.Item("Printdatetype") = "0"
            Else
                mReport.Item("Printdatetype") = "1"
            End If
            ' D1 to Y4 each get a fixed one-character string. These values are not taken from the
            ' Days column of the sample row.
            mReport.Item("D1") = "1"
            mReport.Item("D2") = "4"
            mReport.Item("M1") = "1"
            mReport.Item("M2") = "1"
            mReport.Item("Y1") = "2"
            mReport.Item("Y2") = "5"
            mReport.Item("Y3") = "5"
            mReport.Item("Y4") = "0"
            mReport.RegData(mDs)
            mReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills in the default cheque form path using the same pattern as SaveData, replacing any path
    ''' already entered. No file is created until the record is saved.
    ''' </summary>
    Private Sub BtnGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGen.Click
        If Trim(TxtBankcode.Text).Length = 0 Then
            Exit Sub
        End If
        TxtFilepath.Text = myDesignPath & "\CF-" & TxtBankcode.Text & ".mrt"
    End Sub

    ''' <summary>
    ''' Lets the user pick an existing layout file, with the .mrt filter listed first. Cancelling
    ''' the dialog leaves the current path unchanged.
    ''' </summary>
    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        If Trim(TxtBankcode.Text).Length = 0 Then
            Exit Sub
        End If
        OpenFileDialog.Filter = "Reports files (*.mrt)|*.mrt|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtFilepath.Text = OpenFileDialog.FileName
        End If
    End Sub
End Class
