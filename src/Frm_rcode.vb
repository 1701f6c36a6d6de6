' Maintains one row at a time of the Rcode table through a Windows form: a code typed into
' TxtRcode or picked from a seek dialog is loaded into the text boxes, and saving either inserts
' or updates that row depending on whether the code already exists. Toolbar buttons and the
' function keys F2 to F9 lead to the same save, delete, clear, print, design and close routines.
' Per-user rights are read from the Permission table at load into the mCan flags. These flags
' disable toolbar items and also gate each routine, so the keyboard shortcuts respect them too.
' Every database routine borrows the shared myConn, reopening it with myStrConn at the start and
' closing it before returning. Codes can also be generated from a counter in the Docno table, and
' the counter is advanced only when the generated row is saved.
Option Explicit On
Imports System.Data.OleDb
Imports Stimulsoft.Report

Public Class Frm_rcode
    ''' <summary>
    ''' The rights flags start as True, so a user with no matching Permission row keeps full access;
    ''' CleckPermission overwrites them only when a row exists.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Set to "Y" only by the autorun button and reset to "N" by ClearText. AddData draws a fresh
    ''' Docno number only while this is "Y", so a code typed by hand is saved as typed.
    ''' </summary>
    Dim mChkrundoc As String = "N"

    Private Sub Frm_rcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward and Up moves it back by simulating Tab and Shift+Tab,
        ' so the text boxes can be walked with the keyboard. The function keys call the same
        ' routines as the toolbar, and those routines check the rights flags themselves.
        If e.KeyCode = Keys.Enter Then  'Enter เปลี่ยน Tap
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then  'ลูกศรลง
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then  'ลูกศรขึ้น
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
    Private Sub Frm_rcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Swallows the Enter character after KeyDown has already turned the key into a Tab, so the
        ' focused control does not also receive it.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then  'ยกเลิก Enter 
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_rcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnSendmail, "ส่ง E-Mail")
        ToolTip.SetToolTip(BtnWeb, "เปิด Web Site")
        ' Rights are loaded before ClearText runs; ClearText also puts focus in TxtRcode, ready
        ' for the first code.
        CleckPermission()
        ClearText()
    End Sub
    Private Sub CleckPermission()
        'Cleck Permission
        Dim cmd1 As New OleDbCommand
        ' The Permission lookup is keyed on this literal, so it must match the form name stored in
        ' the Permission table.
        Dim mFormname As String = "Frm_rcode"
        Try
            ' The shared connection may have been left open elsewhere. Closing it and reassigning
            ' the connection string first gives this routine a freshly opened connection, and the
            ' same pattern starts every database routine in this form.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds ? placeholders by position, not by name, so the two parameters below
            ' must be added in this order.
            Dim strSql As String = "Select * From Permission Where Personcode=? "
            strSql &= "And Formname=?"
            With cmd1
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
            End With
            Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
            With dr1
                ' HasRows reports whether the result has any row at all, independent of Read; only
                ' the first matching row is used.
                .Read()
                If .HasRows Then
                    ' Each column is assigned to a Boolean field, so the stored values must
                    ' convert to Boolean. Save is disabled only when both add and edit are denied,
                    ' because a save can do either.
                    mCanopen = .Item("Canopen")
                    mCanadd = .Item("Canadd")
                    mCanedit = .Item("Canedit")
                    mCandelete = .Item("Candelete")
                    mCanprint = .Item("Canprint")
                    mCandesign = .Item("Candesign")
                    If Not mCanadd And Not mCanedit Then
                        ToolStripSave.Enabled = False
                    End If
                    If Not mCandelete Then
                        ToolStripDel.Enabled = False
                    End If
                    If Not mCanprint Then
                        ToolStripPrint.Enabled = False
                    End If
                    If Not mCandesign Then
                        ToolStripDesign.Enabled = False
                    End If
                    ' Without the open right the form closes as soon as it has loaded.
                    If Not mCanopen Then
                        myConn.Close()
                        ' BeginInvoke defers Close until the message loop runs again after Load
                        ' has finished, instead of closing inside the Load handler.
                        Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                    End If
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            ' On failure, the default flags, or any flags already read before the error, stay in
            ' effect.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        Try
            ' Returns quietly when neither right is held. AddData and EditData each check their
            ' own right again, so a user with only one right can save only the matching case.
            If Not mCanadd And Not mCanedit Then 'ไม่สามารถ เพิ่มหรือ แก้ไขได้
                Exit Sub
            End If
            Dim cmd1 As New OleDbCommand
            Dim strSql As String
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Whether the code exists decides the path: no row means a new record via AddData, and
            ' a row means an update via EditData. The reader is closed before either call because
            ' each of them reopens the shared connection.
            strSql = "Select * From Rcode Where Rcode=? "
            With cmd1
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Rcode", TxtRcode.Text)
            End With
            Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
            With dr1
                .Read()
                If Not .HasRows Then
                    .Close()
                    ' An empty TxtRcode normally finds no row and reaches AddData, whose own check
                    ' then rejects it with a message.
                    AddData()
                Else
                    .Close()
                    EditData()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Closes the connection here as well, although AddData and EditData have already
            ' closed it in their own Finally blocks.
            myConn.Close()
        End Try
    End Sub
    Private Sub AddData()
        If Not mCanadd Then 'ไม่สามารถ เพิ่ม ได้
            Exit Sub
        End If
        Dim cmd1 As New OleDbCommand
        Dim strSql As String
        Dim tr As OleDbTransaction = Nothing
        ' The code must be non-empty and the user must confirm before anything touches the
        ' database. When autorun is active the box holds the previewed code, which passes this
        ' check.
        If TxtRcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The counter update and the insert run in one transaction, so a failed insert also
            ' rolls back the counter.
            tr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' A number is drawn only when numbering is enabled globally and the autorun button has
            ' been pressed since the last clear.
            If myRunDoc = "Y" Then 'Rundoc 
                If mChkrundoc = "Y" Then
                    strSql = "Select * From Docno"
                    With cmd1
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = tr
                    End With
                    Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
                    With dr1
                        .Read()
                        If .HasRows Then
                            ' The counter is read again here instead of reusing the code shown by
                            ' Rundoc, so the saved code comes from the current Rcoderun. For
                            ' example, a stored Rcoderun of 41 gives Rcoderef followed by
                            ' RunDigit(42); the update below stores 42, which makes the next
                            ' number 43.
                            TxtRcode.Text = .Item("Rcoderef") & RunDigit(.Item("Rcoderun") + 1)
                            Dim mIndex As Integer
                            mIndex = .Item("Rcoderun")
                            mIndex += 1
                            ' The reader must be closed before the same command and connection can
                            ' run the update.
                            .Close()
                            ' mIndex is an Integer, so concatenating it into the SQL yields a
                            ' plain number. The statement has no Where clause, so it sets Rcoderun
                            ' on every Docno row.
                            strSql = "Update Docno Set Rcoderun=" & mIndex & ""
                            With cmd1
                                .CommandType = CommandType.Text
                                .CommandText = strSql
                                .Connection = myConn
                                .Transaction = tr
                                .ExecuteNonQuery()
                            End With
                        End If
                        .Close()
                    End With
                End If
            End If
            ' Eleven placeholders are matched by position to the parameters added below, so the
            ' column list, the placeholders and the AddWithValue calls must stay in the same
            ' order.
            strSql = "Insert Into Rcode (Rcode,Rtitle,Rname,Raddr1,Raddr2,Rtel,Rfax,Rmobile,Rmail,Rweb,Contactname)"
            strSql &= " Values (?,?,?,?,?,?,?,?,?,?,?)"
            With cmd1
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = tr
                ' Clearing ensures that only the eleven values below are bound, whatever queries
                ' cmd1 ran before.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Rcode", TxtRcode.Text)
                .Parameters.AddWithValue("@Rtitle", TxtRtitle.Text)
                .Parameters.AddWithValue("@Rname", TxtRname.Text)
                .Parameters.AddWithValue("@Raddr1", TxtRaddr1.Text)
                .Parameters.AddWithValue("@Raddr2", TxtRaddr2.Text)
                .Parameters.AddWithValue("@Rtel", TxtRtel.Text)
                .Parameters.AddWithValue("@Rfax", TxtRfax.Text)
                .Parameters.AddWithValue("@Rmobile", TxtRmobile.Text)
                .Parameters.AddWithValue("@Rmail", TxtRmail.Text)
                .Parameters.AddWithValue("@Rweb", TxtRweb.Text)
                .Parameters.AddWithValue("@Contactname", TxtContactname.Text)
                .ExecuteNonQuery()
            End With
            ' The commit makes the row and the new counter visible together. myClearText then
            ' decides whether the form is emptied for the next entry or keeps the saved values.
            tr.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is wrapped so that a failed rollback raises no second error after the
            ' message. This includes a failure that came before BeginTransaction, when tr is still
            ' Nothing.
            Try
                tr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub EditData()
        ' Edit right only; a user who may add but not edit gets no message when the code already
        ' exists.
        If Not mCanedit Then 'ไม่สามารถ แก้ไขได้
            Exit Sub
        End If
        Dim cmd1 As New OleDbCommand
        Dim strSql As String
        Dim tr As OleDbTransaction = Nothing

        If TxtRcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            tr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Rcode is not in the Set list, so the key itself cannot be changed here. Its
            ' parameter is added last because Where holds the last placeholder.
            strSql = "Update Rcode Set Rtitle=?,"
            strSql &= "Rname=?,"
            strSql &= "Raddr1=?,"
            strSql &= "Raddr2=?,"
            strSql &= "Rtel=?,"
            strSql &= "Rfax=?,"
            strSql &= "Rmobile=?,"
            strSql &= "Rmail=?,"
            strSql &= "Rweb=?,"
            strSql &= "Contactname=? "
            strSql &= "Where Rcode=? "
            With cmd1
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = tr
                .Parameters.AddWithValue("@Rtitle", TxtRtitle.Text)
                .Parameters.AddWithValue("@Rname", TxtRname.Text)
                .Parameters.AddWithValue("@Raddr1", TxtRaddr1.Text)
                .Parameters.AddWithValue("@Raddr2", TxtRaddr2.Text)
                .Parameters.AddWithValue("@Rtel", TxtRtel.Text)
                .Parameters.AddWithValue("@Rfax", TxtRfax.Text)
                .Parameters.AddWithValue("@Rmobile", TxtRmobile.Text)
                .Parameters.AddWithValue("@Rmail", TxtRmail.Text)
                .Parameters.AddWithValue("@Rweb", TxtRweb.Text)
                .Parameters.AddWithValue("@Contactname", TxtContactname.Text)
                .Parameters.AddWithValue("@Rcode", TxtRcode.Text)
                ' If no row matches the code, the update affects nothing and still commits without
                ' a message.
                .ExecuteNonQuery()
            End With
            tr.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                tr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        ' Delete right only; without it F3 and the toolbar item do nothing.
        If Not mCandelete Then 'ไม่สามารถ ลบ ได้
            Exit Sub
        End If
        Dim cmd1 As New OleDbCommand
        Dim strSql As String
        Dim tr As OleDbTransaction = Nothing

        If TxtRcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'Check Delete
            strSql = "Select * From Rcode  Where Rcode=? "
            With cmd1
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Rcode", TxtRcode.Text)
            End With
            ' A missing code is reported and the routine returns before any transaction is
            ' started. The reader and connection are closed explicitly on that path.
            Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
            With dr1
                .Read()
                If Not .HasRows Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    .Close()
                    myConn.Close()
                    Exit Sub
                End If
                .Close()
            End With
            'Delete
            tr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            strSql = "Delete From Rcode "
            strSql &= "Where Rcode=? "
            With cmd1
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = tr
                ' The existence check left its Rcode parameter on cmd1; clearing keeps the delete
                ' bound to exactly one value.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Rcode", TxtRcode.Text)
                .ExecuteNonQuery()
            End With
            tr.Commit()
            ' The form is always emptied after a delete, regardless of myClearText.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Try
                tr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Empties every field, drops autorun mode and returns focus to the code box. It runs at load,
    ''' from the toolbar and F4, and after saves and deletes.
    ''' </summary>
    Private Sub ClearText()
        TxtRcode.Text = ""
        TxtRtitle.Text = ""
        TxtRname.Text = ""
        TxtRaddr1.Text = ""
        TxtRaddr2.Text = ""
        TxtRtel.Text = ""
        TxtRfax.Text = ""
        TxtRmobile.Text = ""
        TxtRmail.Text = ""
        TxtRweb.Text = ""
        TxtContactname.Text = ""
        mChkrundoc = "N"
        TxtRcode.Focus()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    Private Sub PrintData()
        If Not mCanprint Then
            Exit Sub
        End If
        Dim Report As StiReport
        Report = New StiReport
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Dim strSql, strPath As String
        Try
            ' The wait cursor is restored in Finally on every path, including the empty-table
            ' exit.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Loads the whole table, sorted by code, into a DataTable named Rcode, which is the
            ' name the report template sees after RegData.
            strSql = "Select * From Rcode Order By Rcode"
            da = New OleDbDataAdapter(strSql, myConn)
            ds = New DataSet
            da.Fill(ds, "Rcode")
            ' An empty table stops here, before the template file is even loaded.
            If ds.Tables("Rcode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            ' The template is read from disk on each print, so layout changes saved from the
            ' designer apply to the next print.
            strPath = myReportPath & "\Rep_rcode.mrt"
            Report.ScriptLanguage = StiReportLanguageType.VB
            Report.Load(strPath)
            ' Compile comes before the two assignments because the indexer sets variables on the
            ' compiled report; their values come from the shared myCompanyName and myUserName.
            Report.Compile()
            Report("Companyname") = myCompanyName
            Report("Printname") = myUserName
            Report.RegData(ds)
            ' Show opens the preview. The rows were already copied into the DataSet, so the
            ' connection can be closed right after.
            Report.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Loads data the same way as PrintData but does not check for an empty table or compile, so
    ''' the designer opens even when Rcode has no rows.
    ''' </summary>
    Private Sub DesignReport()
        If Not mCandesign Then
            Exit Sub
        End If
        Dim Report As StiReport
        Report = New StiReport
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Dim strSql, strPath As String
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Rcode Order By Rcode"
            da = New OleDbDataAdapter(strSql, myConn)
            ds = New DataSet
            da.Fill(ds, "Rcode")
            strPath = myReportPath & "\Rep_rcode.mrt"
            Report.ScriptLanguage = StiReportLanguageType.VB
            Report.Load(strPath)
            Report.RegData(ds)
            Report.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub TxtRcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRcode.Leave
        ' Leaving the code box loads the matching record. An unknown code leaves the other fields
        ' as they are, so a new record can be typed after a new code.
        If TxtRcode.Text.Length > 0 Then
            ShowRcode(TxtRcode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Fills every text box from the first row whose Rcode equals SeekCode. Each column is assigned
    ''' straight to Text, so the stored values must convert to String.
    ''' </summary>
    Private Sub ShowRcode(ByVal SeekCode As String)
        Dim cmd1 As New OleDbCommand
        Dim strSql As String
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Rcode Where Rcode=?"
            With cmd1
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Rcode", SeekCode)
            End With
            Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
            With dr1
                .Read()
                If .HasRows Then
                    ' TxtRcode is rewritten with the stored value, replacing what was typed with
                    ' the key as stored.
                    TxtRcode.Text = .Item("Rcode")
                    TxtRtitle.Text = .Item("Rtitle")
                    TxtRname.Text = .Item("Rname")
                    TxtRaddr1.Text = .Item("Raddr1")
                    TxtRaddr2.Text = .Item("Raddr2")
                    TxtRtel.Text = .Item("Rtel")
                    TxtRfax.Text = .Item("Rfax")
                    TxtRmobile.Text = .Item("Rmobile")
                    TxtRmail.Text = .Item("Rmail")
                    TxtRweb.Text = .Item("Rweb")
                    TxtContactname.Text = .Item("Contactname")
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The seek dialog is modal, so ShowRcode runs only after it closes and reads the choice
        ' from myFormParameterStrA. An empty value makes ShowRcode return without touching the
        ' database.
        Dim callfrom As New Frm_seekrcode
        callfrom.Location = New Point(159, 101)
        callfrom.ShowDialog(Me)
        ShowRcode(myFormParameterStrA)
    End Sub
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' Autorun mode is set before the preview so that a later save draws the number for real.
        mChkrundoc = "Y"
        Rundoc()
        TxtRcode.Focus()
    End Sub
    ''' <summary>
    ''' Only previews the next code: it reads Docno without a transaction and never updates
    ''' Rcoderun. Pressing the button again shows the same code until a save advances the counter.
    ''' </summary>
    Private Sub Rundoc()
        Dim cmd1 As New OleDbCommand
        Dim strSql As String
        ' With global numbering off, the button still sets mChkrundoc, but AddData also requires
        ' myRunDoc to be "Y", so no number is drawn.
        If myRunDoc = "N" Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Docno"
            With cmd1
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
            End With
            Dim dr1 As OleDbDataReader = cmd1.ExecuteReader
            With dr1
                .Read()
                If .HasRows Then
                    TxtRcode.Text = .Item("Rcoderef") & RunDigit(.Item("Rcoderun") + 1)
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub BtnSendmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendmail.Click
        ' Blank or whitespace-only addresses are ignored, but the untrimmed text is what gets
        ' passed on.
        If Trim(TxtRmail.Text).Length = 0 Then
            Exit Sub
        End If
        Try
            ' Starting a mailto: link asks the shell to open the default mail program addressed to
            ' this value; any failure is ignored without a message.
            System.Diagnostics.Process.Start("mailto:" & TxtRmail.Text)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeb.Click
        If Trim(TxtRweb.Text).Length = 0 Then
            Exit Sub
        End If
        Try
            ' The text goes to the shell as it is, and the shell opens it with the program
            ' associated with it, such as a browser for a web address. Errors are silently
            ' dropped.
            System.Diagnostics.Process.Start(TxtRweb.Text)
        Catch ex As Exception
        End Try
    End Sub

End Class
