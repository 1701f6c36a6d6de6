Imports System.Data.OleDb

Public Class Frm_seekbankcode

    '------------------------------------------------------------------------------------------
    ' Purpose : Load Form
    '------------------------------------------------------------------------------------------
    Private Sub Frm_seekbankcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : KeyDown
    '------------------------------------------------------------------------------------------
    Private Sub Frm_seekbankcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        End If
    End Sub

    Private Sub Frm_seekbankcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : Seekdata (by name, by code, by account number)
    '------------------------------------------------------------------------------------------
    Private Sub SeekData()
        Dim sql As String = "Select * From Bankcode Where Bankname Like ? Order By Bankcode"
        If RadioButton2.Checked = True Then sql = "Select * From Bankcode Where Bankcode Like ? Order By Bankcode"
        If RadioButton3.Checked = True Then sql = "Select * From Bankcode Where Bankaccno Like ? Order By Bankcode"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myDataAdapter = New OleDbDataAdapter(sql, myConn)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@p1", "%" & TxtSeek.Text & "%")
            Dim myDataSet As New DataSet
            myDataAdapter.Fill(myDataSet, "Bankcode")
            Me.GridControl.DataSource = myDataSet.Tables("Bankcode")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : Select Code
    '------------------------------------------------------------------------------------------
    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Bankcode").ToString
            Me.Close()
        Catch
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        RadioButton1.Checked = True
        TxtSeek.Text = ""
        TxtSeek.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
End Class
