' Searches the Maindata table for rows whose Chktype is '2' and shows them in a grid ordered by
' Days, Times and Docno. The four radio buttons choose the filter: RadioButton1 filters by a date
' range, while RadioButton2 to RadioButton4 match a typed substring against Docno, Bankcode or
' Accdes. The click handlers and ClearText only switch which inputs are visible, and SeekData
' reads whichever button is checked. Double-clicking a row writes its Docno into the shared
' myFormParameterStrA and closes the form, so the code that opened the form can read the chosen
' document number.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Public Class Frm_seekpaymoney
    ''' <summary>
    ''' myFormParameterStrA is blanked first, so closing without picking a row leaves it empty; when
    ''' mySeekauto is "Y", a search with today's dates runs as the form opens.
    ''' </summary>
    Private Sub Frm_seekpaymoney_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        myFormParameterStrA = ""

        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date
        If mySeekauto = "Y" Then SeekData()
    End Sub


    ''' <summary>
    ''' Enter and Down both send Tab to move focus forward, Up sends Shift+Tab, and F4, F7 and F9 do
    ''' the same as clear, search and exit.
    ''' </summary>
    Private Sub Frm_seekpaymoney_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_seekpaymoney_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the key is marked handled here and goes
        ' no further.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label2.Visible = True
        Label3.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' RadioButton2, RadioButton3 and RadioButton4 share this layout and differ only in the column
    ''' SeekData searches.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label2.Visible = False
        Label3.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label2.Visible = False
        Label3.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label2.Visible = False
        Label3.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False

        TxtSeek.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Dim sqlStr As String = ""
        ' strLike stays Nothing in date mode, which is how the code below knows to add no
        ' parameter.
        Dim strLike As String = Nothing
        If RadioButton1.Checked = True Then
            ' The bounds text comes from SeekDate; Between includes both ends, so a range from
            ' today to today returns that single day.
            sqlStr = "Select * From Maindata Where Days Between "
            sqlStr &= SeekDate(TxtBeginday.DateTime) & " And "
            sqlStr &= SeekDate(TxtEndday.DateTime) & " "
            sqlStr &= "And Chktype='" & "2" & "' "
            sqlStr &= "Order By Days,Times,Docno "
        End If

        If RadioButton2.Checked = True Then
            ' OleDb binds "?" by position, so the "@Seek" name added below is not used for
            ' matching; with "12" typed, the pattern "%12%" matches a Docno such as "A120".
            sqlStr = "Select * From Maindata Where Docno Like ? "
            strLike = "%" & TxtSeek.Text & "%"
            sqlStr &= "And Chktype='" & "2" & "' "
            sqlStr &= "Order By Days,Times,Docno "
        End If

        If RadioButton3.Checked = True Then
            sqlStr = "Select * From Maindata Where Bankcode Like ? "
            strLike = "%" & TxtSeek.Text & "%"
            sqlStr &= "And Chktype='" & "2" & "' "
            sqlStr &= "Order By Days,Times,Docno "
        End If

        If RadioButton4.Checked = True Then
            sqlStr = "Select * From Maindata Where Accdes Like ? "
            strLike = "%" & TxtSeek.Text & "%"
            sqlStr &= "And Chktype='" & "2" & "' "
            sqlStr &= "Order By Days,Times,Docno "
        End If

        Try
            With myConn
                ' The shared connection is closed before its ConnectionString is replaced, because
                ' the string cannot be changed while the connection is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

                Dim myAdapter As New OleDb.OleDbDataAdapter(sqlStr, myConn)
                If strLike IsNot Nothing Then
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", strLike)
                End If
                Dim StrDS As New DataSet
                myAdapter.Fill(StrDS, "Maindata")
                ' Each search binds a new DataTable, which replaces the previous results in the
                ' grid.
                GridControl.DataSource = StrDS.Tables("Maindata")
                .Close()

            End With
        Catch ex As Exception
            ' After the warning, the connection is closed so the next search starts from a closed
            ' state.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date
        TxtSeek.Text = ""
        ' Checking RadioButton1 in code does not raise its Click handler, so the date-mode layout
        ' is also set by hand below.
        RadioButton1.Checked = True
        TxtBeginday.Focus()

        Label2.Visible = True
        Label3.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True

        TxtSeek.Visible = False
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' When no row is focused, the cell value is Nothing and ToString throws; the empty
            ' Catch ignores this and the form stays open.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno").ToString
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
