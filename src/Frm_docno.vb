' Lets a user view and edit the document-numbering settings in the Docno table, which hold a
' prefix text and a running number for each of three series. On load, the form reads the current
' user's Permission row for this form. That row sets the two flags that gate the Add button and
' decide whether the form stays open. The form then fills its six inputs from Docno. Saving from
' the toolbar or with F2 writes all six values back in one transaction and closes the form. Each
' database step reopens the shared myConn from myStrConn and closes it afterwards.
Imports System.Data.OleDb
Public Class Frm_docno

    ''' <summary>
    ''' Both rights start as True, so they stay granted when the user has no Permission row for this
    ''' form.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True


    Private Sub Frm_docno_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The permission check runs before the data loads, so the Add button is already disabled
        ' and any close is already queued when the values appear.
        CleckPermission()
        ShowDocno()
    End Sub

    Private Sub Frm_docno_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward by simulating Tab, and Up moves it back with
        ' Shift+Tab. F2 saves and F9 closes the form.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then
                AddData()
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Frm_docno_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter's character is marked handled because KeyDown has already moved focus for it.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CleckPermission()

        Dim Cmd As New OleDbCommand
        Dim Str As String
        Dim RS As OleDbDataReader
        Dim sFormName As String = "Frm_docno"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls must
            ' stay in the same order as the placeholders.
            Str = "Select * From Permission Where Personcode=? "
            Str &= "And Formname=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", sFormName)
                .Connection = myConn
                RS = .ExecuteReader
            End With

            ' Only the first matching row is read, and a missing row leaves the default rights in
            ' place.
            RS.Read()

            If RS.HasRows Then
                mCanopen = CBool(RS.Item("Canopen"))
                mCanadd = CBool(RS.Item("Canadd"))
                If mCanadd = False Then
                    Me.ToolStripAdd.Enabled = False
                End If
                If mCanopen = False Then
                    myConn.Close()
                    ' Close is posted through BeginInvoke so that it runs after the Load handler
                    ' finishes rather than inside it.
                    Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                End If
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripAdd_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripAdd.Click
        AddData()
    End Sub

    Private Sub AddData()
        Dim CmdSql As New OleDbCommand
        Dim StrSql As String
        Dim myTrans As OleDbTransaction

        ' This check also covers the F2 path, which does not go through the toolbar button that
        ' may be disabled.
        If mCanadd = False Then Exit Sub

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The statement has no Where clause, so it sets these columns on every row of Docno.
            ' The run numbers are written into the text directly, while the three ref values are
            ' bound to the placeholders in the order Rcoderef, Personcoderef, Maindatadocref. For
            ' example, run values 5, 12 and 3 give "Rcoderun=5,", "Personcoderun=12," and
            ' "Maindatadocrun=3 ".
            StrSql = "Update Docno Set "
            StrSql &= "Rcoderef=?,"
            StrSql &= "Rcoderun=" & TxtRcoderun.Value & ","
            StrSql &= "Personcoderef=?,"
            StrSql &= "Personcoderun=" & TxtPersoncoderun.Value & ","
            StrSql &= "Maindatadocref=?,"
            StrSql &= "Maindatadocrun=" & TxtMaindatadocrun.Value & " "

            With CmdSql
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Parameters.AddWithValue("@Rcoderef", TxtRcoderef.Text)
                .Parameters.AddWithValue("@Personcoderef", TxtPersoncoderef.Text)
                .Parameters.AddWithValue("@Maindatadocref", TxtMaindatadocref.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With

            myTrans.Commit()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback can itself throw, and that error is discarded so the message above stays
            ' the only report.
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

        ' This runs whether the save committed or failed. Answering No earlier exits before this
        ' line, so the form stays open.
        Me.Close()

    End Sub

    Private Sub ShowDocno()
        Dim Cmd As New OleDbCommand
        Dim Str As String
        Dim RS As OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Only the first row of Docno is loaded into the six inputs, and an empty table leaves
            ' them unchanged. A null column fails its CStr or CDec conversion and is reported in
            ' the message box.
            Str = "Select * From Docno "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                RS = .ExecuteReader
            End With

            RS.Read()

            If RS.HasRows Then
                TxtRcoderef.Text = CStr(RS.Item("Rcoderef"))
                TxtRcoderun.Value = CDec(RS.Item("Rcoderun"))
                TxtPersoncoderef.Text = CStr(RS.Item("Personcoderef"))
                TxtPersoncoderun.Value = CDec(RS.Item("Personcoderun"))
                TxtMaindatadocref.Text = CStr(RS.Item("Maindatadocref"))
                TxtMaindatadocrun.Value = CDec(RS.Item("Maindatadocrun"))
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
