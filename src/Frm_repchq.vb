''' <summary>
''' A Windows Forms report screen for bank movements and cheques: a group of radio buttons chooses
''' one of several report types, and the click handlers show or hide the code box, date range and
''' combo boxes that each type needs. The lookup button opens a modal search dialog, reads the
''' chosen code back from the shared myFormParameterStrA and fills TxtCode1 and LabelDes through
''' ShowData or ShowBank. PrintData reads Maindata through the shared myConn, builds a DataSet and
''' hands it to a Stimulsoft template, and DesignReport opens the same template in the designer. The
''' opening balance and running total reports build their table row by row in memory, and the other
''' reports fill it straight from a query. CleckPermission runs first on load and sets the three
''' permission flags that PrintData and DesignReport check before doing anything.
''' </summary>
Public Class Frm_repchq

#Region "Private function Day book"

    ''' <summary>
    ''' The three permission flags start True, so every action is allowed unless CleckPermission
    ''' finds a Permission row for the current user and this form and overwrites them with that
    ''' row's values.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Load checks permissions before resetting the inputs, so the toolstrip buttons are disabled,
    ''' or the close is queued, before the user can act.
    ''' </summary>
    Private Sub Frm_repchq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")

        CleckPermission()
        ClearText() 'เคลียร์TEXT

    End Sub

    ''' <summary>
    ''' Turns Enter and the arrow keys into focus movement between inputs and maps the function keys
    ''' onto the same actions as the toolstrip, so both routes go through the same permission
    ''' checks.
    ''' </summary>
    Private Sub Frm_repchq_KeyDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Enter and Down both move focus forward by sending a Tab keystroke to the form.
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        ' The "+" prefix sends Shift+Tab, so Up moves focus back to the previous control.
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")

        If e.KeyCode = Keys.F4 Then ClearText() 'เคลียร์TEXT 
        If e.KeyCode = Keys.F5 Then PrintData() 'พิมพ์รายงาน
        If e.KeyCode = Keys.F6 Then DesignReport() 'ออกแบบรายงาน
        If e.KeyCode = Keys.F9 Then Me.Close()

    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled, so it is not passed on to the focused control after
    ''' KeyDown has already moved the focus.
    ''' </summary>
    Private Sub Frm_repchq_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText() 'เคลียร์TEXT
    End Sub

    ''' <summary>
    ''' Resets the form to the per-bank report mode. Setting Checked from code does not raise the
    ''' radio button's Click event, so this method sets the same layout as RadioButton12_Click by
    ''' hand and also resets both dates to today.
    ''' </summary>
    Private Sub ClearText()

        TxtCode1.Visible = False
        TxtCode1.Text = ""

        Label1.Visible = True
        Label2.Visible = True
        Label3.Text = "รหัสธนาคาร"
        Label3.Visible = True

        LabelDes.Text = ""
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        ' Both ends of the range are set to today, so printing straight after a reset reports a
        ' single day.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

        ' Focus goes to the radio button first and then moves to TxtCode1 below, so after a reset
        ' the caret ends in the code box.
        RadioButton12.Checked = True
        RadioButton12.Focus()

        TxtCode1.Visible = True
        TxtCode1.Focus()

    End Sub
    ''' <summary>
    ''' Opens the lookup dialog that matches the selected report. ShowDialog blocks until the dialog
    ''' closes, and only after that is the shared myFormParameterStrA read and resolved into
    ''' TxtCode1 and LabelDes. If none of these four radio buttons is checked, the button does
    ''' nothing.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click

        If RadioButton3.Checked = True Then
            'ค้นหารหัสรายได้
            Dim f2 As New Frm_seekacccode
            f2.Location = New System.Drawing.Point(159, 101)
            ' Index 1 of the dialog's account type combo is used for the income code lookup and
            ' index 2 for the expense code lookup below, so both share one dialog and differ only
            ' in this preset.
            f2.ComboAcctype.SelectedIndex = 1
            f2.ShowDialog(Me)
            ' ShowData looks the code up in Acccode because RadioButton3 is checked. An empty
            ' result from the dialog makes ShowData return without touching the text boxes.
            ShowData(myFormParameterStrA)
        End If
        If RadioButton4.Checked = True Then
            'ค้นหารหัสรายจ่าย
            Dim f2 As New Frm_seekacccode
            f2.Location = New System.Drawing.Point(159, 101)
            f2.ComboAcctype.SelectedIndex = 2
            f2.ShowDialog(Me)
            ShowData(myFormParameterStrA)
        End If
        If RadioButton9.Checked = True Then
            'ค้นหารหัสผู้รับเช็ค
            Dim f1 As New Frm_seekrcode
            f1.Location = New System.Drawing.Point(159, 101)
            f1.ShowDialog(Me)
            ShowData(myFormParameterStrA)
        End If
        If RadioButton12.Checked = True Then
            'ค้นหารหัสธนาคาร
            Dim f2 As New Frm_seekbankcode
            f2.Location = New System.Drawing.Point(159, 101)
            f2.ShowDialog(Me)
            ' Bank codes go through ShowBank, which reads the Bankcode table and builds a longer
            ' description than ShowData.
            ShowBank(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Resolves a code returned by a lookup dialog into TxtCode1 and LabelDes. Which table is read
    ''' depends on the checked radio button: Acccode for the income and expense reports, Rcode for
    ''' the cheque receiver report. A code with no matching row clears both boxes. Database errors
    ''' are shown in a message box and the shared connection is closed.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)

        Dim mCommand As New OleDb.OleDbCommand
        Try

            ' An empty code returns before the connection is touched, so cancelling the dialog
            ' leaves the current code and description as they were.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If


            ' The shared connection is closed if it is open and then reopened with the global
            ' connection string. Every database method in this form starts from a freshly opened
            ' connection in this way.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton3.Checked = True Or RadioButton4.Checked = True Then
                Dim mStrQuery As String = "Select * From Acccode Where Acccode=?"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Acccode", SeekCode)
                End With
                ' Read is called once and HasRows decides which branch runs, so only the first
                ' matching row is used. The item values are read only when a row exists.
                Dim myReader As OleDb.OleDbDataReader = mCommand.ExecuteReader
                myReader.Read()
                If myReader.HasRows = True Then
                    TxtCode1.Text = myReader.Item("Acccode")
                    ' An empty description is written as an empty label rather than left over from
                    ' the previous lookup.
                    If myReader.Item("Accdes") <> "" Then
                        LabelDes.Text = myReader.Item("Accdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                myReader.Close()
            End If
            'เลือกชนิด
            If RadioButton9.Checked = True Then
                Dim mStrQuery As String = "Select * From Rcode Where Rcode=?"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Rcode", SeekCode)
                End With
                Dim myReader As OleDb.OleDbDataReader = mCommand.ExecuteReader
                myReader.Read()
                If myReader.HasRows = True Then
                    TxtCode1.Text = myReader.Item("Rcode")
                    If myReader.Item("Rname") <> "" Then
                        ' The receiver description is the title and the name joined by one space,
                        ' and it is shown only when the name is not empty.
                        LabelDes.Text = myReader.Item("Rtitle") & " " & myReader.Item("Rname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                myReader.Close()
            End If
            ' The connection is closed on the normal path here and in the Catch block on failure.
            ' Each later method reopens it for itself.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Works the same way as ShowData but only for the per-bank report. LabelDes is set to the bank
    ''' name, branch and account number joined by single spaces, and the same text later goes into
    ''' the report's condition line.
    ''' </summary>
    Private Sub ShowBank(ByVal SeekCode As String)

        Dim mCommand As New OleDb.OleDbCommand
        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If


            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton12.Checked = True Then
                Dim mStrQuery As String = "Select * From Bankcode Where Bankcode=?"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                    .Parameters.AddWithValue("@Bankcode", SeekCode)
                End With
                Dim myReader As OleDb.OleDbDataReader = mCommand.ExecuteReader
                myReader.Read()
                If myReader.HasRows = True Then
                    TxtCode1.Text = myReader.Item("Bankcode")
                    LabelDes.Text = myReader.Item("Bankname") & " " & myReader.Item("Bankbranch") & " " & myReader.Item("Bankaccno")
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                myReader.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Builds and previews the selected report. Each If block tests its own radio button and sets
    ''' the template file, the table name and the condition text. The running balance and bank total
    ''' reports also build myDataSet in memory, while the other reports leave a query and an
    ''' optional parameter value for the shared fill step near the end. An empty result shows a
    ''' message instead of a report. Any exception is shown in a message box, and Finally restores
    ''' the cursor and closes the connection on every path.
    ''' </summary>
    Private Sub PrintData()

        Try
            ' Without print permission the method returns silently. The toolstrip button is
            ' already disabled in that case, but F5 still reaches this method.
            If mCanprint = False Then
                Exit Sub
            End If

            Dim mReport As New Stimulsoft.Report.StiReport
            Dim mCommand As New OleDb.OleDbCommand 'สร้าง command

            ' The wait cursor is reset in Finally, so it is restored even after the early Exit Sub
            ' for an empty result.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' This fixed date is the lower bound of the opening balance sum and is also written
            ' into the Dayss column of the opening balance row. CDate parses the string using the
            ' current culture.
            Dim mDate As Date = CDate("1/1/2551")

            Dim rptFilename As String
            Dim mStrQuery As String
            Dim mTableName As String
            Dim myDataSet As DataSet
            Dim mConditionDayReport As String
            ' Stays Nothing for reports without a "?" placeholder, and the shared fill step adds a
            ' parameter only when this has been set.
            Dim mParamValue As String = Nothing

            Dim mMoney As Decimal
            Dim mRunMoney As Decimal
            Dim mMoneyall As Decimal
            Dim mNewRow As DataRow

            Dim mRecvmoneyall As Decimal
            Dim mPaymoneyall As Decimal
            Dim mRecvmoneyB As Decimal
            Dim mPaymoneyB As Decimal
            Dim mMoneyB As Decimal
            Dim mRunMoneyb As Decimal

            ' Daily movement over all banks: an opening balance row and then every Maindata row in
            ' the date range, each carrying the running balance in Totalall.
            If RadioButton1.Checked = True Then 'รายงานสรุปการรับจ่ายเงินจากธนาคารทั้งหมดประจำวัน

                rptFilename = myReportPath & "\Rep_bankday.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' This query is used only to get a DataTable whose columns carry the report's
                ' alias names and types. Rows are then added to it by code. Totalall takes its
                ' column type from Paymoney, so the running balance is stored in a money-typed
                ' column.
                mStrQuery = " Select Days as Dayss,Docno As Docnos ,Acccode As Acccodes,Accdes As Accdess, "
                mStrQuery = mStrQuery & " Moneytype As Moneytypes,Recvmoney As Recvmoneys,Paymoney As Paymoneys,Paymoney As Totalall "
                mStrQuery = mStrQuery & " From Maindata Where Docno='Blank' "

                Dim myDataAdapter As New OleDb.OleDbDataAdapter(mStrQuery, myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "Maindata")
                Dim myTable As DataTable = myDataSet.Tables("Maindata")

                'Day บวกยอดยกมา
                mStrQuery = "Select  Sum(Recvmoney) As Recvmoneys,Sum(Paymoney) As Paymoneys From Maindata "
                ' The opening balance sums everything from the fixed start date up to the day
                ' before the chosen start, and Between includes both ends. For example, with a
                ' start date of the 10th, the sum runs through the 9th and the detail rows below
                ' start on the 10th, so no day is counted twice.
                mStrQuery = mStrQuery & " Where Days Between " & SeekDate(mDate) & " "
                mStrQuery = mStrQuery & "  And " & SeekDate(DateAdd(DateInterval.Day, -1, Txtdaybegin.DateTime)) & " "
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                End With
                Dim myRunReader As OleDb.OleDbDataReader = mCommand.ExecuteReader
                myRunReader.Read()
                ' A Sum over no matching rows returns DBNull, so each total falls back to 0. For
                ' example, with no earlier activity the opening row is 0 received, 0 paid and a
                ' balance of 0.
                If myRunReader.HasRows Then
                    If Not IsDBNull(myRunReader.Item("Recvmoneys")) Then
                        mRecvmoneyall = myRunReader.Item("Recvmoneys")
                    Else
                        mRecvmoneyall = 0
                    End If
                    If Not IsDBNull(myRunReader.Item("Paymoneys")) Then
                        mPaymoneyall = myRunReader.Item("Paymoneys")
                    Else
                        mPaymoneyall = 0
                    End If
                    mMoneyall = mRecvmoneyall - mPaymoneyall
                End If
                myRunReader.Close()

                ' The opening balance row goes into the table first, so it sorts ahead of the
                ' detail rows. Its Moneytypes value is "0" and its Docnos and Acccodes are empty.
                mNewRow = myTable.NewRow()
                mNewRow.Item("Dayss") = mDate
                mNewRow.Item("Docnos") = ""
                mNewRow.Item("Acccodes") = ""
                mNewRow.Item("Accdess") = "ยอดยกมา"
                mNewRow.Item("Moneytypes") = "0"
                mNewRow.Item("Recvmoneys") = mRecvmoneyall
                mNewRow.Item("Paymoneys") = mPaymoneyall
                mNewRow.Item("Totalall") = mMoneyall
                myTable.Rows.Add(mNewRow)

                mStrQuery = "Select  * From Maindata "
                ' The detail rows come in day and then document order, and that order is what
                ' makes the running balance below correct.
                mStrQuery = mStrQuery & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " Order by Days,Docno"

                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                End With
                Dim myReader As OleDb.OleDbDataReader = mCommand.ExecuteReader

                ' Running balance: start from the opening balance, and for each row add the amount
                ' received and subtract the amount paid. For example, with an opening balance of
                ' 700, a row with 200 received and 50 paid gives 850, and a next row with 0
                ' received and 100 paid gives 750.
                mRunMoney = 0
                mMoney = mMoneyall
                Do While myReader.Read

                    mNewRow = myTable.NewRow()
                    mNewRow.Item("Dayss") = myReader.Item("Days")
                    mNewRow.Item("Docnos") = myReader.Item("Docno")
                    mNewRow.Item("Acccodes") = myReader.Item("Acccode")
                    mNewRow.Item("Accdess") = myReader.Item("Accdes")
                    mNewRow.Item("Moneytypes") = myReader.Item("Moneytype")
                    mNewRow.Item("Recvmoneys") = myReader.Item("Recvmoney")
                    mNewRow.Item("Paymoneys") = myReader.Item("Paymoney")

                    mRunMoney = CDec(myReader.Item("Recvmoney") - myReader.Item("Paymoney") + mMoney)
                    mNewRow.Item("Totalall") = mRunMoney
                    myTable.Rows.Add(mNewRow)

                    mMoney = mRunMoney

                Loop

                myReader.Close()

                mTableName = "Maindata"
                ' The condition line uses the date pickers' displayed text, so it matches whatever
                ' format the controls show.
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "

            End If

            ' Same layout and running balance as the daily report, but both the opening sum and
            ' the detail rows are restricted to one money type.
            If RadioButton2.Checked = True Then 'รายงานการรับจ่ายเงินจากธนาคารทั้งหมดตามประเภทการรับจ่าย

                rptFilename = myReportPath & "\Rep_banktype.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                mStrQuery = " Select Days as Dayss,Docno As Docnos ,Acccode As Acccodes,Accdes As Accdess, "
                mStrQuery = mStrQuery & " Moneytype As Moneytypes,Recvmoney As Recvmoneys,Paymoney As Paymoneys,Paymoney As Totalall "
                mStrQuery = mStrQuery & " From Maindata Where Docno='Blank' "

                Dim myDataAdapter As New OleDb.OleDbDataAdapter(mStrQuery, myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "Maindata")
                Dim myTable As DataTable = myDataSet.Tables("Maindata")

                mStrQuery = "Select  Sum(Recvmoney) As Recvmoneys,Sum(Paymoney) As Paymoneys From Maindata "
                mStrQuery = mStrQuery & " Where Days Between " & SeekDate(mDate) & " "
                mStrQuery = mStrQuery & " And " & SeekDate(DateAdd(DateInterval.Day, -1, Txtdaybegin.DateTime)) & " "
                ' OleDb binds "?" placeholders by position, not by name. The single Moneytype
                ' parameter therefore fills the only placeholder, and the name given to it is not
                ' used for matching.
                mStrQuery = mStrQuery & " And Moneytype=? "
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    ' Only the first character of the combo text is passed as the Moneytype value.
                    ' For example, an item whose text starts with "2" filters on "2".
                    ' RadioButton2_Click selects index 0, so the combo always holds a selected
                    ' item here.
                    .Parameters.AddWithValue("@Moneytype", Mid(ComboMoneytype.Text, 1, 1))
                End With
                Dim myRunReader As OleDb.OleDbDataReader = mCommand.ExecuteReader
                myRunReader.Read()
                If myRunReader.HasRows Then
                    If Not IsDBNull(myRunReader.Item("Recvmoneys")) Then
                        mRecvmoneyall = myRunReader.Item("Recvmoneys")
                    Else
                        mRecvmoneyall = 0
                    End If
                    If Not IsDBNull(myRunReader.Item("Paymoneys")) Then
                        mPaymoneyall = myRunReader.Item("Paymoneys")
                    Else
                        mPaymoneyall = 0
                    End If
                    mMoneyall = mRecvmoneyall - mPaymoneyall
                End If
                myRunReader.Close()

                mNewRow = myTable.NewRow()
                mNewRow.Item("Dayss") = mDate
                mNewRow.Item("Docnos") = ""
                mNewRow.Item("Acccodes") = ""
                mNewRow.Item("Accdess") = "ยอดยกมา"
                mNewRow.Item("Moneytypes") = "0"
                mNewRow.Item("Recvmoneys") = mRecvmoneyall
                mNewRow.Item("Paymoneys") = mPaymoneyall
                mNewRow.Item("Totalall") = mMoneyall
                myTable.Rows.Add(mNewRow)

                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Moneytype=? "
                mStrQuery = mStrQuery & " Order by Days,Docno"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Moneytype", Mid(ComboMoneytype.Text, 1, 1))
                End With
                Dim myReader As OleDb.OleDbDataReader = mCommand.ExecuteReader

                ' Uses the separate mMoneyB and mRunMoneyb variables, but the arithmetic is the
                ' same as in the daily report: each row's Totalall is the previous balance plus
                ' received minus paid.
                mRunMoneyb = 0
                mMoneyB = mMoneyall
                Do While myReader.Read

                    mNewRow = myTable.NewRow()
                    mNewRow.Item("Dayss") = myReader.Item("Days")
                    mNewRow.Item("Docnos") = myReader.Item("Docno")
                    mNewRow.Item("Acccodes") = myReader.Item("Acccode")
                    mNewRow.Item("Accdess") = myReader.Item("Accdes")
                    mNewRow.Item("Moneytypes") = myReader.Item("Moneytype")
                    mNewRow.Item("Recvmoneys") = myReader.Item("Recvmoney")
                    mNewRow.Item("Paymoneys") = myReader.Item("Paymoney")

                    mRunMoneyb = CDec(myReader.Item("Recvmoney") - myReader.Item("Paymoney") + mMoneyB)
                    mNewRow.Item("Totalall") = mRunMoneyb
                    myTable.Rows.Add(mNewRow)

                    mMoneyB = mRunMoneyb

                Loop
                myReader.Close()

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " ประเภท : " & ComboMoneytype.Text & " "

            End If
            '*****************************************************************************************************
            If RadioButton12.Checked = True Then 'รายงานสรุปการรับจ่ายเงินจากธนาคารทั้งหมดประจำวันตามรหัสธนาคาร

                ' Per-bank version of the daily report. The opening sum and the detail rows are
                ' both filtered by the bank code in TxtCode1, so an empty code box gives only the
                ' opening row, with a balance computed over rows whose Bankcode is empty.
                rptFilename = myReportPath & "\Rep_bankdaybybank.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                mStrQuery = " Select Days as Dayss,Docno As Docnos ,Acccode As Acccodes,Accdes As Accdess, "
                mStrQuery = mStrQuery & " Moneytype As Moneytypes,Recvmoney As Recvmoneys,Paymoney As Paymoneys,Paymoney As Totalall "
                mStrQuery = mStrQuery & " From Maindata Where Docno='Blank' "

                Dim myDataAdapter As New OleDb.OleDbDataAdapter(mStrQuery, myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "Maindata")
                Dim myTable As DataTable = myDataSet.Tables("Maindata")

                mStrQuery = "Select  Sum(Recvmoney) As Recvmoneys,Sum(Paymoney) As Paymoneys From Maindata "
                mStrQuery = mStrQuery & " Where Days Between " & SeekDate(mDate) & " "
                ' The opening balance for one bank covers the same range as the other reports,
                ' from the fixed start date to the day before the chosen start, with the bank code
                ' added as the only positional parameter.
                mStrQuery = mStrQuery & "  And " & SeekDate(DateAdd(DateInterval.Day, -1, Txtdaybegin.DateTime)) & " And Bankcode=? "
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Bankcode", TxtCode1.Text)
                End With
                Dim myRunReader As OleDb.OleDbDataReader = mCommand.ExecuteReader

                myRunReader.Read()
                If myRunReader.HasRows Then
                    If Not IsDBNull(myRunReader.Item("Recvmoneys")) Then
                        mRecvmoneyall = myRunReader.Item("Recvmoneys")
                    Else
                        mRecvmoneyall = 0
                    End If
                    If Not IsDBNull(myRunReader.Item("Paymoneys")) Then
                        mPaymoneyall = myRunReader.Item("Paymoneys")
                    Else
                        mPaymoneyall = 0
                    End If
                    mMoneyall = mRecvmoneyall - mPaymoneyall
                End If
                myRunReader.Close()

                mNewRow = myTable.NewRow()
                mNewRow.Item("Dayss") = mDate
                mNewRow.Item("Docnos") = ""
                mNewRow.Item("Acccodes") = ""
                mNewRow.Item("Accdess") = "ยอดยกมา"
                mNewRow.Item("Moneytypes") = "0"
                mNewRow.Item("Recvmoneys") = mRecvmoneyall
                mNewRow.Item("Paymoneys") = mPaymoneyall
                mNewRow.Item("Totalall") = mMoneyall
                myTable.Rows.Add(mNewRow)

                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & "And Bankcode=? "
                ' Times is added as a third sort key, so rows sharing a day and a document number
                ' keep a stable order within this bank's running balance.
                mStrQuery = mStrQuery & " Order by Days,Docno,Times"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Bankcode", TxtCode1.Text)
                End With
                Dim myReader As OleDb.OleDbDataReader = mCommand.ExecuteReader

                mRunMoneyb = 0
                mMoneyB = mMoneyall
                Do While myReader.Read

                    mNewRow = myTable.NewRow()
                    mNewRow.Item("Dayss") = myReader.Item("Days")
                    mNewRow.Item("Docnos") = myReader.Item("Docno")
                    mNewRow.Item("Acccodes") = myReader.Item("Acccode")
                    mNewRow.Item("Accdess") = myReader.Item("Accdes")
                    mNewRow.Item("Moneytypes") = myReader.Item("Moneytype")
                    mNewRow.Item("Recvmoneys") = myReader.Item("Recvmoney")
                    mNewRow.Item("Paymoneys") = myReader.Item("Paymoney")

                    mRunMoneyb = CDec(myReader.Item("Recvmoney") - myReader.Item("Paymoney") + mMoneyB)
                    mNewRow.Item("Totalall") = mRunMoneyb
                    myTable.Rows.Add(mNewRow)

                    mMoneyB = mRunMoneyb

                Loop
                myReader.Close()

                mTableName = "Maindata"
                ' The condition line shows the bank description that ShowBank put into LabelDes,
                ' so it is empty unless a lookup or an earlier fill has set it.
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " [ " & LabelDes.Text & " ]"

            End If
            ''*****************************************************************************************************
            If RadioButton3.Checked = True Then 'รายงานการรับเงินตามรหัสรายได้

                ' Income report for one account code: rows in the date range with Chktype '1' and
                ' the Acccode from TxtCode1. This block only prepares the query and the parameter;
                ' the fill happens in the shared step further down.
                rptFilename = myReportPath & "\Rep_bankinmoney.mrt"
                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Chktype='1' "
                mStrQuery = mStrQuery & " And Acccode=? "
                ' The account code becomes the value for the single "?" in the query, and the
                ' shared fill step binds it by position.
                mParamValue = TxtCode1.Text
                mStrQuery = mStrQuery & " Order by Days,Docno"

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสรายได้ : " & TxtCode1.Text & " : " & LabelDes.Text & ""

            End If
            If RadioButton4.Checked = True Then 'รายงานการจ่ายเงินตามรหัสรายจ่าย

                rptFilename = myReportPath & "\Rep_bankpaymoney.mrt"
                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Chktype='2' "
                mStrQuery = mStrQuery & " And Acccode=? "
                mParamValue = TxtCode1.Text
                mStrQuery = mStrQuery & " Order by Days,Docno"

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสรายจ่าย : " & TxtCode1.Text & " : " & LabelDes.Text & ""

            End If

            ' Balance per bank over all of Maindata, with no date filter. The date pickers are
            ' hidden for this report, and the template DataTable again comes from the 'Blank'
            ' query with the bank columns as aliases.
            If RadioButton5.Checked = True Then 'รายงานสรุปยอดเงินคงเหลือของแต่ละธนาคาร

                rptFilename = myReportPath & "\Rep_banktotal.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                mStrQuery = " Select Bankcode as Bankcodes,Bankname As Banknames ,Bankbranch As Bankbranchs,Bankaccname As Bankaccnames, "
                mStrQuery = mStrQuery & " Bankaccno As Bankaccnos,Paymoney As Totalall "
                mStrQuery = mStrQuery & " From Maindata Where Docno='Blank' "

                Dim myDataAdapter As New OleDb.OleDbDataAdapter(mStrQuery, myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "Maindata")
                Dim myTable As DataTable = myDataSet.Tables("Maindata")

                ' Grouping by the code together with the name, branch, account name and account
                ' number gives one row for each distinct combination of these five values.
                mStrQuery = "Select  Sum(Recvmoney) As Recvmoneys,Sum(Paymoney) As Paymoneys,Bankcode ,Bankname ,"
                mStrQuery = mStrQuery & "  Bankbranch ,Bankaccname,Bankaccno  From Maindata "
                mStrQuery = mStrQuery & " Group by Bankcode ,Bankname ,Bankbranch ,Bankaccname,Bankaccno "
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrQuery
                    .Connection = myConn
                End With
                Dim myReader As OleDb.OleDbDataReader = mCommand.ExecuteReader

                Do While myReader.Read

                    If Not IsDBNull(myReader.Item("Recvmoneys")) Then
                        mRecvmoneyB = myReader.Item("Recvmoneys")
                    Else
                        mRecvmoneyB = 0
                    End If
                    If Not IsDBNull(myReader.Item("Paymoneys")) Then
                        mPaymoneyB = myReader.Item("Paymoneys")
                    Else
                        mPaymoneyB = 0
                    End If
                    ' Net balance for the group is received minus paid. For example, 5000 received
                    ' and 1200 paid gives 3800 in Totalall.
                    mMoney = mRecvmoneyB - mPaymoneyB

                    mNewRow = myTable.NewRow()
                    mNewRow.Item("Bankcodes") = myReader.Item("Bankcode")
                    mNewRow.Item("Banknames") = myReader.Item("Bankname")
                    mNewRow.Item("Bankbranchs") = myReader.Item("Bankbranch")
                    mNewRow.Item("Bankaccnames") = myReader.Item("Bankaccname")
                    mNewRow.Item("Bankaccnos") = myReader.Item("Bankaccno")
                    mNewRow.Item("Totalall") = mMoney
                    myTable.Rows.Add(mNewRow)

                Loop

                myReader.Close()

                mTableName = "Maindata"
                ' This report has no condition line because it is not limited to a date range or a
                ' code.
                mConditionDayReport = ""

            End If


            If RadioButton6.Checked = True Then 'รายงานสรุปการจ่ายเช็คประจำวัน

                ' Cheque payments filtered on Chequeday rather than Days, limited to Moneytype '2'
                ' and Chktype '2'. It has no Order By, so the row order is left to the database or
                ' the template.
                rptFilename = myReportPath & "\Rep_chqbyday.mrt"
                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Chequeday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Moneytype='2' "
                mStrQuery = mStrQuery & " And Chktype='2' "

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "

            End If
            If RadioButton7.Checked = True Then 'รายงานสรุปเช็คจ่ายครบกำหนด

                ' Runs the same query as the previous report. Only the template file is different,
                ' so any difference in the output comes from the .mrt layout.
                rptFilename = myReportPath & "\Rep_chqbypayday.mrt"
                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Chequeday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Moneytype='2' "
                mStrQuery = mStrQuery & " And Chktype='2' "

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "

            End If
            If RadioButton8.Checked = True Then 'รายงานสรุปเช็ครับครบกำหนด

                ' Same Chequeday range and Moneytype '2', but with Chktype '1', the value the
                ' income report also uses.
                rptFilename = myReportPath & "\Rep_chqbyrecvday.mrt"
                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Chequeday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Moneytype='2' "
                mStrQuery = mStrQuery & " And Chktype='1' "

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "

            End If
            If RadioButton9.Checked = True Then 'รายงานการจ่ายเช็คตามรหัสผู้รับเช็ค

                ' Cheque payments to one receiver: filtered by Days and by the Rcode in TxtCode1,
                ' bound as the only positional parameter.
                rptFilename = myReportPath & "\Rep_chqbyperson.mrt"
                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Moneytype='2' "
                mStrQuery = mStrQuery & " And Chktype='2' "
                mStrQuery = mStrQuery & " And Rcode=? "
                mParamValue = TxtCode1.Text

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสผู้รับเช็ค : " & TxtCode1.Text & " : " & LabelDes.Text & ""

            End If
            If RadioButton10.Checked = True Then 'รายงานการรับเช็คตามสถานะ

                ' Filters on cheque status. Only the first character of the status combo text is
                ' sent, and RadioButton10_Click selects index 0 so the combo has a value.
                rptFilename = myReportPath & "\Rep_chqbyrecvstatus.mrt"
                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Moneytype='2' "
                mStrQuery = mStrQuery & " And Chktype='1' "
                mStrQuery = mStrQuery & " And Chequestatus=? "
                ' The status code is taken the same way as the money type, from the first
                ' character of the combo item's text.
                mParamValue = Mid(ComboChequestatus.Text, 1, 1)

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะเช็ค : " & ComboChequestatus.Text & ""

            End If
            If RadioButton11.Checked = True Then 'รายงานการจ่ายเช็คตามสถานะ

                rptFilename = myReportPath & "\Rep_chqbypaystatus.mrt"
                mStrQuery = "Select  * From Maindata "
                mStrQuery = mStrQuery & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrQuery = mStrQuery & " And Moneytype='2' "
                mStrQuery = mStrQuery & " And Chktype='2' "
                mStrQuery = mStrQuery & " And Chequestatus=? "
                mParamValue = Mid(ComboChequestatus.Text, 1, 1)

                mTableName = "Maindata"
                mConditionDayReport = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะเช็ค : " & ComboChequestatus.Text & ""

            End If

            ' The four reports that build their table in memory are skipped here. Every other
            ' report runs its query once through a data adapter into a new DataSet under
            ' mTableName.
            If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton12.Checked = False And RadioButton5.Checked = False Then
                Dim myDataAdapter As New OleDb.OleDbDataAdapter(mStrQuery, myConn)
                ' A parameter is added only when a report set mParamValue. The name "@Param" is
                ' not used for matching, because OleDb binds it to the query's single "?" by
                ' position.
                If mParamValue IsNot Nothing Then myDataAdapter.SelectCommand.Parameters.AddWithValue("@Param", mParamValue)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, mTableName)
            End If
            ' An empty table ends the method with a message instead of an empty preview. The
            ' in-memory reports always contain at least their opening row, so this check passes
            ' for them.
            If myDataSet.Tables(mTableName).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information) : myConn.Close() : Exit Sub
            End If

            ' The script language is set before Load and Compile so the template's expressions are
            ' compiled as Visual Basic.
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(rptFilename)
            mReport.Compile()
            ' These named values are assigned after Compile so the compiled report receives the
            ' company name, the user name and the condition text built above.
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport("ShowCondition") = mConditionDayReport
            ' The DataSet is registered under its table name, Maindata, so the template's data
            ' source must use that name.
            mReport.RegData(myDataSet)
            mReport.Show()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on every path, including the early exit for no data, so the cursor and the
            ' shared connection are always reset.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try


    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the selected report's template in the Stimulsoft designer. The data is a plain read of
    ''' every Maindata row in document order, not the filtered or computed table that PrintData
    ''' builds. An empty Maindata stops the method with the same message PrintData uses.
    ''' </summary>
    Private Sub DesignReport()

        ' Without design permission the method returns before any connection is opened. F6 reaches
        ' this method even when the toolstrip button is disabled.
        If mCandesign = False Then Exit Sub

        Dim rptFilename As String
        Dim mStrQuery As String
        Dim mTableName As String

        Dim mReport As New Stimulsoft.Report.StiReport

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                rptFilename = myReportPath & "\Rep_bankday.mrt"
                ' Every branch uses the same query and differs only in the template file, so the
                ' designer sees the raw Maindata columns rather than the aliased columns some
                ' reports print.
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton12.Checked = True Then
                rptFilename = myReportPath & "\Rep_bankdaybybank.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton2.Checked = True Then
                rptFilename = myReportPath & "\Rep_banktype.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton3.Checked = True Then
                rptFilename = myReportPath & "\Rep_bankinmoney.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton4.Checked = True Then
                rptFilename = myReportPath & "\Rep_bankpaymoney.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton5.Checked = True Then
                rptFilename = myReportPath & "\Rep_banktotal.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton6.Checked = True Then
                rptFilename = myReportPath & "\Rep_chqbyday.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton7.Checked = True Then
                rptFilename = myReportPath & "\Rep_chqbypayday.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton8.Checked = True Then
                rptFilename = myReportPath & "\Rep_chqbyrecvday.mrt"
                mStrQuery = "Select * From Maindata Order By Docno "
            End If
            If RadioButton9.Checked = True Then
                rptFilename = myReportPath & "\Rep_chqbyperson.mrt"
                mStrQuery = "Select * From Maindata Order By Docno "
            End If
            If RadioButton10.Checked = True Then
                rptFilename = myReportPath & "\Rep_chqbyrecvstatus.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If
            If RadioButton11.Checked = True Then
                rptFilename = myReportPath & "\Rep_chqbypaystatus.mrt"
                mStrQuery = "Select * From Maindata Order By Docno"
            End If

            mTableName = "Maindata"
            Dim myDataAdapter As New OleDb.OleDbDataAdapter(mStrQuery, myConn)
            Dim myDataSet As New DataSet
            ' The table name is Maindata in every case, to match the data source name the
            ' templates use when printing.
            myDataAdapter.Fill(myDataSet, mTableName)

            If myDataSet.Tables(mTableName).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information) : myConn.Close() : Exit Sub
            End If

            mReport.Compile()
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(rptFilename)
            mReport.RegData(myDataSet)
            ' Design opens the designer on the loaded template with the registered data. Finally
            ' then resets the cursor and closes the connection.
            mReport.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Reads the current user's permission row for this form and applies it. If no row exists, all
    ''' three flags keep their default True. If a row exists, print and design permission disable
    ''' the toolstrip buttons, and a missing open permission closes the form.
    ''' </summary>
    Private Sub CleckPermission()

        Dim mCommand As New OleDb.OleDbCommand
        Dim mFormname As String = "Frm_repchq"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The form name is a fixed string, so the Permission table must use exactly
            ' "Frm_repchq" for this screen.
            Dim mStrQuery As String = "Select * From Permission Where Personcode=? "
            mStrQuery = mStrQuery & "And Formname=?"

            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mStrQuery
                .Connection = myConn
                ' Parameters are added in the same order as the two placeholders, because OleDb
                ' matches them by position.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
            End With
            Dim myReader As OleDb.OleDbDataReader = mCommand.ExecuteReader
            myReader.Read()
            If myReader.HasRows = True Then
                ' The columns are assigned straight to Boolean fields, so the Permission columns
                ' must hold values that convert to Boolean.
                mCanopen = myReader.Item("Canopen")
                mCanprint = myReader.Item("Canprint")
                mCandesign = myReader.Item("Candesign")
                If mCanprint = False Then ToolStripPrint.Enabled = False
                ' BeginInvoke queues Close to run after the Load handler returns, instead of
                ' closing the form while it is still loading.
                If mCanopen = False Then myConn.Close() : Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Daily report over all banks: only the date range is shown. The code box is cleared as well
    ''' as hidden, so no leftover code reaches another report.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Money type report: Label3 is relabelled for the type combo and index 0 is selected, so
    ''' PrintData always reads a defined first character.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click

        Label3.Text = "ประเภท"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = True
        ' Selecting an item here guarantees that Mid(ComboMoneytype.Text, 1, 1) in PrintData
        ' returns a character instead of an empty string.
        ComboMoneytype.SelectedIndex = 0
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Income code report: shows the code box and the lookup button. Clearing the text means a code
    ''' picked for a different report type is not reused.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click

        Label3.Text = "รหัสรายได้"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Expense code report: the same layout as the income report, with only Label3's text changed.
    ''' BtnSeek1_Click uses RadioButton4 to preset the lookup dialog's account type.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click

        Label3.Text = "รหัสรายจ่าย"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Bank total report: hides all filter inputs, because its query ignores both dates and codes.
    ''' Label3's text is set even though the label is hidden.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click

        Label3.Text = "รหัสรายจ่าย"
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        ' The date pickers keep their values while hidden and appear unchanged when another report
        ' is selected.
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Daily cheque payment report: only the date range applies, and PrintData compares it against
    ''' Chequeday rather than Days.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Uses the same layout as the previous report, and PrintData also uses the same query for
    ''' both. Only the template differs.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.Click

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Cheque receipt report by Chequeday: date range only.
    ''' </summary>
    Private Sub RadioButton8__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.Click

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Cheque receiver report: shows the code box and the lookup button. BtnSeek1_Click then opens
    ''' the receiver search and ShowData reads the Rcode table.
    ''' </summary>
    Private Sub RadioButton9__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.Click

        Label3.Text = "รหัสผู้รับเช็ค"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = False

    End Sub

    ''' <summary>
    ''' Cheque status report for Chktype '1': shows the status combo and selects its first item, so
    ''' PrintData gets a status character.
    ''' </summary>
    Private Sub RadioButton10__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.Click

        Label3.Text = "สถานะเช็ค"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = True

        ' Selecting index 0 each time the report is chosen means the status resets to the first
        ' item, not to the value chosen earlier.
        ComboChequestatus.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Same layout as RadioButton10's report. PrintData differs only in filtering on Chktype '2'
    ''' and using another template.
    ''' </summary>
    Private Sub RadioButton11__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton11.Click

        Label3.Text = "สถานะเช็ค"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ComboChequestatus.Visible = True

        ComboChequestatus.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Per-bank daily report: this is also the layout ClearText sets. Shows the code box and the
    ''' lookup button, and BtnSeek1_Click resolves the code through ShowBank.
    ''' </summary>
    Private Sub RadioButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.Click

        Label3.Text = "รหัสธนาคาร"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        ComboMoneytype.Visible = False
        ' The hidden money type combo is reset to its first item, so it starts from index 0 when
        ' RadioButton2 is chosen next.
        ComboMoneytype.SelectedIndex = 0
        ComboChequestatus.Visible = False

    End Sub
End Class
