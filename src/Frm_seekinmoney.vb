' Searches the Maindata table for rows with Chktype '1' and shows them in a grid, filtered by one
' of four modes picked with radio buttons: a date range, or a partial match on Docno, Bankcode or
' Accdes. The radio handlers and ClearText switch between the date pickers and the single text
' box, and SeekData builds the matching query from whichever mode is checked. Double-clicking a
' row stores its Docno in the shared myFormParameterStrA and closes the form, so a caller can read
' the choice afterwards.
Imports System.Data.OleDb
Public Class Frm_seekinmoney

    Private Sub Frm_seekinmoney_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Reset so that a caller reading this after the form closes gets an empty value unless a
        ' row was double-clicked.
        myFormParameterStrA = ""

        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date

        ' mySeekauto is a shared flag; when it is "Y" the form runs today's date search as soon as
        ' it opens.
        If mySeekauto = "Y" Then
            Call SeekData()
        End If

    End Sub

    Private Sub Frm_seekinmoney_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward like Tab, and Up moves it back with Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        End If


        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F7 Then
            SeekData()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

    End Sub


    Private Sub Frm_seekinmoney_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Swallows the Enter character that KeyDown has already turned into a Tab, so it is not
        ' also processed as a keypress.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtSeek.Visible = False
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Me.Label2.Visible = False
        Me.Label3.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Me.Label2.Visible = False
        Me.Label3.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Me.Label2.Visible = False
        Me.Label3.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    ''' <summary>
    ''' If no radio button is checked, sqlStr stays empty, the adapter fails, and the Catch shows
    ''' the error message.
    ''' </summary>
    Private Sub SeekData()
        Dim sqlStr As String = ""
        Dim seekParam As Boolean = False

        If RadioButton1.Checked Then
            ' SeekDate turns each picker's date into SQL text. The range is inclusive, so picking
            ' the same start and end date returns that single day.
            sqlStr = "Select * From Maindata Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            sqlStr = sqlStr & "And Chktype='1' Order By Days,Times,Docno "
        End If
        If RadioButton2.Checked Then
            sqlStr = "Select * From Maindata Where Docno Like ? "
            sqlStr = sqlStr & "And Chktype='1' Order By Days,Times,Docno "
            seekParam = True
        End If

        If RadioButton3.Checked Then
            sqlStr = "Select * From Maindata Where Bankcode Like ? "
            sqlStr = sqlStr & "And Chktype='1' Order By Days,Times,Docno "
            seekParam = True
        End If

        If RadioButton4.Checked Then
            sqlStr = "Select * From Maindata Where Accdes Like ? "
            sqlStr = sqlStr & "And Chktype='1' Order By Days,Times,Docno "
            seekParam = True
        End If


        Try

            ' Closes any open session first so each search reopens myConn with the current
            ' myStrConn.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim da As System.Data.OleDb.OleDbDataAdapter
            Dim ds As System.Data.DataSet

            da = New OleDbDataAdapter(sqlStr, myConn)
            If seekParam Then
                ' OleDb binds parameters by position, so the "?" name is ignored. The text is
                ' wrapped in % on both sides, so typing "12" matches any value containing "12".
                da.SelectCommand.Parameters.AddWithValue("?", "%" & TxtSeek.Text & "%")
            End If
            ' A new DataSet on every search replaces the grid's earlier results instead of
            ' appending to them.
            ds = New DataSet
            da.Fill(ds, "Maindata")
            GridControl.DataSource = ds.Tables("Maindata")
            myConn.Close()

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try


    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Setting RadioButton1.Checked in code does not raise its Click handler, so the date-mode
    ''' visibility is set again here.
    ''' </summary>
    Private Sub ClearText()
        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        TxtBeginday.Focus()
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtSeek.Visible = False
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' If reading the focused row's Docno throws, for example when no row is focused, the
            ' empty Catch keeps the form open and leaves myFormParameterStrA unchanged.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno").ToString

            Me.Close()
        Catch
        End Try
    End Sub

End Class
