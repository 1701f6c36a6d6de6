' Lookup dialog that searches the Rcode table by name, by code or by any of three contact numbers,
' and hands the chosen row's Rcode back to the caller. Loading clears the shared result variable
' myFormParameterStrA and, when mySeekauto is "Y", runs the search at once. The seek button or F7
' also runs it. SeekData reopens the shared connection myConn, fills a DataSet through a
' parameterized LIKE query, binds it to the grid and closes the connection. Double-clicking a row
' stores its Rcode in myFormParameterStrA and closes the form, so callers read that variable once
' the form has closed.
Imports System.Data.OleDb
Imports DevExpress

Public Class Frm_seekrcode

    '------------------------------------------------------------------------------------------
    ' Purpose : Load Form
    '------------------------------------------------------------------------------------------
    Private Sub Frm_seekrcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Cleared on every load, so closing without a double-click leaves "" instead of an earlier
        ' selection.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : KeyDown
    '------------------------------------------------------------------------------------------
    Private Sub Frm_seekrcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up moves back with Shift+Tab.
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
            Close()
        End If
    End Sub

    Private Sub Frm_seekrcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter was already turned into a Tab in KeyDown, so its character is marked handled here.
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : Seekdata
    '------------------------------------------------------------------------------------------
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : Seekdata
    '------------------------------------------------------------------------------------------
    Private Sub SeekData()
        Dim sql As String = ""
        ' Must equal the number of ? placeholders, because OleDb binds parameters by position and
        ' ignores the names.
        Dim paramCount As Integer = 0

        ' If no radio button is checked, sql stays empty and the resulting error is shown by the
        ' Catch block.
        If RadioButton1.Checked = True Then
            sql = "Select * From Rcode Where Rname Like ? Order By Rcode"
            paramCount = 1
        End If
        If RadioButton2.Checked = True Then
            sql = "Select * From Rcode Where Rcode Like ? Order By Rcode"
            paramCount = 1
        End If
        If RadioButton3.Checked = True Then
            ' A row matches when any one of the three contact fields contains the text.
            sql = "Select * From Rcode Where Rtel Like ? Or "
            sql = sql + "Rfax Like ? Or "
            sql = sql + "Rmobile Like ? Order By Rcode"
            paramCount = 3
        End If

        Try
            With myConn
                ' Closing first allows ConnectionString to be reassigned, which cannot be done on
                ' an open connection.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()     'Open Connection
            End With
            Dim myDataAdapter = New OleDbDataAdapter(sql, myConn)
            For i As Integer = 1 To paramCount
                ' Every placeholder gets the same wrapped text, so typing 12 searches for %12%
                ' anywhere in the field, and an empty box gives %%.
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@p" & i, "%" & TxtSeek.Text & "%")
            Next
            Dim myDataSet As New DataSet
            myDataAdapter.Fill(myDataSet, "Rcode")
            ' The double-click handler reads the "Rcode" column from this bound table.
            Me.GridControl.DataSource = myDataSet.Tables("Rcode")
            myConn.Close()        'Close Connection
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()        'Close Connection
        End Try
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : Select Code
    '------------------------------------------------------------------------------------------
    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' With no focused row the cell value is Nothing and ToString throws, so the empty
            ' Catch keeps the form open.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Rcode").ToString
            Me.Close()
        Catch
        End Try
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : (ToolBar) Clear
    '------------------------------------------------------------------------------------------
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : ClearText
    '------------------------------------------------------------------------------------------
    Private Sub ClearText()
        ' Resets the search back to the name field.
        RadioButton1.Checked = True
        TxtSeek.Text = ""
        TxtSeek.Focus()
    End Sub

    '------------------------------------------------------------------------------------------
    ' Purpose : (ToolBar) Exit
    '------------------------------------------------------------------------------------------
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
End Class
