''' <summary>
''' Builds a twelve-month analysis of money received and paid from the Maindata table and shows it
''' through a report template chosen by four radio buttons: whole year, by bank code, by income code
''' or by expense code. On load, the user's rights for this form are read from the Permission table
''' into the three m-flags. Those flags then decide whether printing and designing are allowed and
''' whether the form stays open. In the code modes, a lookup dialog hands its pick back in
''' myFormParameterStrA, and ShowData checks it against Bankcode or Acccode before filling TxtCode1
''' and LabelDes. PrintData runs one sum query per month, builds an in-memory table and passes it
''' with header variables to the report viewer, while DesignReport opens the same template in the
''' designer over raw Maindata rows. Every database step reuses the shared myConn, closing and
''' reopening it with myStrConn first and closing it again at the end.
''' </summary>
Public Class Frm_repchqanalysis
    ''' <summary>
    ''' Rights for this form, all starting True; they stay True when Permission has no row for this
    ''' user and form, so a missing row allows open, print and design.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    Private Sub Frm_repchqanalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        ' CleckPermission runs before ClearText; if it queues a Close, ClearText still runs and
        ' the form closes only after Load has finished.
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub Frm_repchqanalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab; F5
        ' prints, F6 designs, F4 resets and F9 closes, matching the tool strip buttons.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_repchqanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, so the key that KeyDown already turned into a Tab
        ' is not also delivered as a keystroke to the focused control.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets to whole-year mode with the code box and seek button hidden and the year box shown.
    ''' Setting RadioButton1.Checked also raises its CheckedChanged handler when it was not already
    ''' checked, and that handler repeats the same resets.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label2.Visible = True
        Label3.Visible = False
        TxtYears.Visible = True
        TxtYears.Text = ""
        BtnSeek1.Visible = False
        RadioButton1.Checked = True

        ' A year below 2500 is shifted up by 543, so the box shows the larger-numbered form; for
        ' example, 2024 becomes 2567, while a clock that already reports 2567 is shown as is.
        ' PrintData subtracts 543 again before querying.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        RadioButton1.Focus()

    End Sub
    ''' <summary>
    ''' Opens the lookup dialog for the current mode at a fixed screen position and waits for it
    ''' modally. It then hands myFormParameterStrA to ShowData, which fills TxtCode1 and LabelDes.
    ''' RadioButton1 has no branch because that mode hides the button.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then             ''''' รหัสธนาคาร 
            Dim mForm As New Frm_seekbankcode
            mForm.Location = New System.Drawing.Point(159, 101)
            mForm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)

        ElseIf RadioButton3.Checked = True Then         ''''' รหัสรายได้
            Dim mForm As New Frm_seekacccode
            mForm.Location = New System.Drawing.Point(159, 101)
            ' Income and expense lookups use the same dialog, and only the preselected
            ' ComboAcctype index differs: 1 here and 2 in the RadioButton4 branch.
            mForm.ComboAcctype.SelectedIndex = 1
            mForm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)

        ElseIf RadioButton4.Checked = True Then         ''''' รหัสรายจ่าย
            Dim mForm As New Frm_seekacccode
            mForm.Location = New System.Drawing.Point(159, 101)
            mForm.ComboAcctype.SelectedIndex = 2
            mForm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Checks SeekCode against the table for the current mode and copies the stored code and
    ''' description into TxtCode1 and LabelDes, or blanks both when no row matches. An empty
    ''' SeekCode returns at once and leaves the fields as they were.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim mCmd As New OleDb.OleDbCommand
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                ' myConn is shared, so it is closed if still open and given myStrConn before
                ' opening; every database method in this form starts with this same step.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton2.Checked = True Then
                mSql = "Select * From Bankcode Where Bankcode=?"
                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Parameters.Clear()
                    ' OleDb binds parameters by position, so the name is ignored and only its
                    ' order against the ? in the SQL matters.
                    .Parameters.AddWithValue("@Bankcode", SeekCode)
                    mReader = .ExecuteReader()
                End With

                ' With no matching code, Read returns False and HasRows is False, so the else
                ' branch blanks both fields instead of reading columns.
                mReader.Read()
                If mReader.HasRows = True Then
                    TxtCode1.Text = mReader("Bankcode")
                    If mReader("Bankname") <> "" Then
                        LabelDes.Text = mReader("Bankname")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mReader.Close()
                '---------------------------------รายรับ
            End If
            ' Income and expense modes share the Acccode lookup, so the code only has to exist in
            ' Acccode, whichever account type the dialog listed.
            If RadioButton3.Checked = True Or RadioButton4.Checked = True Then
                mSql = "Select * From Acccode Where Acccode=?"
                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Acccode", SeekCode)
                    mReader = .ExecuteReader()
                End With
                mReader.Read()
                If mReader.HasRows = True Then
                    TxtCode1.Text = mReader("Acccode")
                    If mReader("Accdes") <> "" Then
                        LabelDes.Text = mReader("Accdes")
                    Else
                        LabelDes.Text = ""
                    End If
                Else
                    TxtCode1.Text = ""
                    LabelDes.Text = ""
                End If
                mReader.Close()
            End If
            myConn.Close()

            '---------------------------------------------------------------
        Catch ex As Exception
            ' Any failure, a connection error included, is shown in a Thai warning box and the
            ' connection is closed, while TxtCode1 keeps whatever it held.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try


    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Returns at once when mCanprint is False, which also covers F5 after the print button was
    ''' disabled. Otherwise it builds a DataSet table named Maindata with one row per month of the
    ''' chosen year and shows the matching template in the viewer. A non-numeric year in TxtYears
    ''' makes CDbl throw, which ends in the Catch message.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Exit Sub
        Dim mTrans As OleDb.OleDbTransaction
        Dim mCmd As OleDb.OleDbCommand
        Dim mDa As OleDb.OleDbDataAdapter
        Dim mDs As DataSet
        Dim mPath As String
        Dim mSql As String
        Dim mCondition As String
        Dim mI As Integer
        Dim mRecvmoney As Decimal
        Dim mPaymoney As Decimal
        Dim mTotalall As Decimal
        Dim mYears As Integer
        Dim mMonth As String
        Dim mReport As Stimulsoft.Report.StiReport
        Dim mTableName As String
        Dim mReader As OleDb.OleDbDataReader
        Try
            mReport = New Stimulsoft.Report.StiReport
            mCmd = New OleDb.OleDbCommand
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each branch picks its template file, fills mDs and sets mCondition; after the
            ' branches, mTableName names the table checked for rows and mCondition is the header
            ' text passed to the report.
            If RadioButton1.Checked = True Then

                '-----------------------------------------------------------------
                '"รายงานเชิงวิเคราะห์การรับจ่ายเงินประจำปี"

                mTotalall = 0
                ' Converts the typed year to the year stored in the Days column: above 2500, 543
                ' is subtracted; otherwise it is used unchanged. So 2567 gives 2024, 2024 stays
                ' 2024, and exactly 2500 is not shifted.
                If CDbl(TxtYears.Text) > 2500 Then
                    mYears = CDbl(TxtYears.Text) - 543
                Else
                    mYears = CInt(TxtYears.Text)
                End If
                mPath = myReportPath & "\Rep_chqanalysisbyyear.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' The 'Blank' query yields a Maindata table with the aliased columns Years,
                ' Recvmoneys, Paymoneys and Totalall, typed from Docno and the money columns, so
                ' monthly rows can be created with NewRow below.
                mSql = " Select Docno as Years,Recvmoney As Recvmoneys,Paymoney As Paymoneys ,Recvmoney As Totalall "
                mSql = mSql & " From Maindata  Where Docno='Blank'"
                mDa = New OleDb.OleDbDataAdapter(mSql, myConn)
                mDs = New DataSet
                mDa.Fill(mDs, "Maindata")

                Dim myrow As DataRow
                Dim myTable As DataTable
                myTable = mDs.Tables("Maindata")


                ' One query per month; mMonth pads 1 to 9 with a leading zero, so labels read like
                ' 03/2567, using the year text exactly as typed rather than mYears.
                For mI = 1 To 12
                    If mI < 10 Then
                        mMonth = "0" & mI
                    Else
                        mMonth = mI
                    End If
                    mSql = "Select  Sum(Recvmoney) As Recvmoneys,Sum(Paymoney) As Paymoneys From Maindata "
                    ' Year and month go into the SQL as concatenated numbers; only the code
                    ' filters in the other branches are passed as parameters.
                    mSql = mSql & " Where Year(Days) =" & mYears & "  "
                    mSql = mSql & " And Month(Days) =" & mI & " "
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        mReader = .ExecuteReader()
                    End With
                    mReader.Read()
                    ' A SUM with no GROUP BY returns one row even when no record falls in the
                    ' month, so a row is normally added for each of the twelve months. For an
                    ' empty month the sums come back as DBNull and count as 0 in the total.
                    If mReader.HasRows = True Then
                        If IsDBNull(mReader("Recvmoneys")) = False Then
                            mRecvmoney = mReader("Recvmoneys")
                        Else
                            mRecvmoney = 0
                        End If
                        If IsDBNull(mReader("Paymoneys")) = False Then
                            mPaymoney = mReader("Paymoneys")
                        Else
                            mPaymoney = 0
                        End If
                        ' The month's net is receipts minus payments; for example, 15000 received
                        ' and 4000 paid gives 11000 in Totalall.
                        mTotalall = mRecvmoney - mPaymoney

                        myrow = myTable.NewRow()
                        myrow("Years") = mMonth & "/" & TxtYears.Text
                        ' The row stores the raw sums, so an empty month carries DBNull in
                        ' Recvmoneys and Paymoneys while Totalall holds 0.
                        myrow("Recvmoneys") = mReader("Recvmoneys")
                        myrow("Paymoneys") = mReader("Paymoneys")
                        myrow("Totalall") = mTotalall
                        myTable.Rows.Add(myrow)


                    End If
                    ' The reader is closed before mCmd runs the next month's query on the same
                    ' connection, which allows only one open reader at a time.
                    mReader.Close()
                Next

                mTableName = "Maindata"
                mCondition = "ปีที่  : " & TxtYears.Text & " "

            ElseIf RadioButton2.Checked = True Then ' "รายงานเชิงวิเคราะห์การรับจ่ายเงินตามรหัสธนาคาร"
                mTotalall = 0
                If CDbl(TxtYears.Text) > 2500 Then
                    mYears = CDbl(TxtYears.Text) - 543
                Else
                    mYears = CInt(TxtYears.Text)
                End If
                mPath = myReportPath & "\Rep_chqanalysisbybankcode.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                mSql = " Select Docno as Years,Recvmoney As Recvmoneys,Paymoney As Paymoneys ,Recvmoney As Totalall "
                mSql = mSql & " From Maindata  Where Docno='Blank'"
                mDa = New OleDb.OleDbDataAdapter(mSql, myConn)
                mDs = New DataSet
                mDa.Fill(mDs, "Maindata")

                Dim myrow As DataRow
                Dim myTable As DataTable
                myTable = mDs.Tables("Maindata")


                For mI = 1 To 12
                    If mI < 10 Then
                        mMonth = "0" & mI
                    Else
                        mMonth = mI
                    End If
                    mSql = "Select  Sum(Recvmoney) As Recvmoneys,Sum(Paymoney) As Paymoneys From Maindata "
                    mSql = mSql & " Where Year(Days) =" & mYears & "  "
                    mSql = mSql & " And Month(Days) =" & mI & " "
                    ' Same monthly sums, limited to the bank code in TxtCode1; the code is taken
                    ' as the box holds it and is not rechecked against Bankcode here.
                    mSql = mSql & " And Bankcode =? "
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        ' mCmd is reused for every month, so its parameter list is cleared each
                        ' time; otherwise each pass would add another @Bankcode to the single ?
                        ' placeholder.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Bankcode", TxtCode1.Text)
                        mReader = .ExecuteReader()
                    End With
                    mReader.Read()
                    If mReader.HasRows = True Then
                        If IsDBNull(mReader("Recvmoneys")) = False Then
                            mRecvmoney = mReader("Recvmoneys")
                        Else
                            mRecvmoney = 0
                        End If
                        If IsDBNull(mReader("Paymoneys")) = False Then
                            mPaymoney = mReader("Paymoneys")
                        Else
                            mPaymoney = 0
                        End If
                        mTotalall = mRecvmoney - mPaymoney

                        myrow = myTable.NewRow()
                        myrow("Years") = mMonth & "/" & TxtYears.Text
                        myrow("Recvmoneys") = mReader("Recvmoneys")
                        myrow("Paymoneys") = mReader("Paymoneys")
                        myrow("Totalall") = mTotalall
                        myTable.Rows.Add(myrow)


                    End If
                    mReader.Close()
                Next


                mTableName = "Maindata"
                ' The header shows the year, the code and the description that LabelDes holds from
                ' the last lookup.
                mCondition = "ปีที่  : " & TxtYears.Text & " รหัสธนาคาร : " & TxtCode1.Text & "-" & LabelDes.Text & " "

            ElseIf RadioButton3.Checked = True Then ' "รายงานเชิงวิเคราะห์การรับจ่ายเงินตามรหัสรายได้"
                mTotalall = 0
                If CDbl(TxtYears.Text) > 2500 Then
                    mYears = CDbl(TxtYears.Text) - 543
                Else
                    mYears = CInt(TxtYears.Text)
                End If
                mPath = myReportPath & "\Rep_chqanalysisbyrecv.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' The income template's table holds only Years and Recvmoneys, so the Paymoneys
                ' sum the query returns is not stored.
                mSql = " Select Docno as Years,Recvmoney As Recvmoneys "
                mSql = mSql & " From Maindata  Where Docno='Blank'"
                mDa = New OleDb.OleDbDataAdapter(mSql, myConn)
                mDs = New DataSet
                mDa.Fill(mDs, "Maindata")

                Dim myrow As DataRow
                Dim myTable As DataTable
                myTable = mDs.Tables("Maindata")


                For mI = 1 To 12
                    If mI < 10 Then
                        mMonth = "0" & mI
                    Else
                        mMonth = mI
                    End If
                    mSql = "Select  Sum(Recvmoney) As Recvmoneys,Sum(Paymoney) As Paymoneys From Maindata "
                    mSql = mSql & " Where Year(Days) =" & mYears & "  "
                    mSql = mSql & " And Month(Days) =" & mI & " "
                    ' Filters on Acccode, the same column as expense mode; the two modes differ
                    ' only in template file and in which sum is kept.
                    mSql = mSql & " And Acccode =? "
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Acccode", TxtCode1.Text)
                        mReader = .ExecuteReader()
                    End With
                    mReader.Read()
                    If mReader.HasRows = True Then
                        If IsDBNull(mReader("Recvmoneys")) = False Then
                            mRecvmoney = mReader("Recvmoneys")
                        Else
                            mRecvmoney = 0
                        End If

                        myrow = myTable.NewRow()
                        myrow("Years") = mMonth & "/" & TxtYears.Text
                        myrow("Recvmoneys") = mReader("Recvmoneys")
                        myTable.Rows.Add(myrow)


                    End If
                    mReader.Close()
                Next


                mTableName = "Maindata"
                mCondition = "ปีที่  : " & TxtYears.Text & " รหัสรายรับ : " & TxtCode1.Text & "-" & LabelDes.Text & " "

            ElseIf RadioButton4.Checked = True Then ' "รายงานเชิงวิเคราะห์การรับจ่ายเงินตามรหัสรายจ่าย"
                mTotalall = 0
                If CDbl(TxtYears.Text) > 2500 Then
                    mYears = CDbl(TxtYears.Text) - 543
                Else
                    mYears = CInt(TxtYears.Text)
                End If
                mPath = myReportPath & "\Rep_chqanalysisbypay.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' The expense template's table holds only Years and Paymoneys, so only the payment
                ' sum is copied into each row.
                mSql = " Select Docno as Years,Paymoney As Paymoneys "
                mSql = mSql & " From Maindata  Where Docno='Blank'"
                mDa = New OleDb.OleDbDataAdapter(mSql, myConn)
                mDs = New DataSet
                mDa.Fill(mDs, "Maindata")

                Dim myrow As DataRow
                Dim myTable As DataTable
                myTable = mDs.Tables("Maindata")


                For mI = 1 To 12
                    If mI < 10 Then
                        mMonth = "0" & mI
                    Else
                        mMonth = mI
                    End If
                    mSql = "Select  Sum(Recvmoney) As Recvmoneys,Sum(Paymoney) As Paymoneys From Maindata "
                    mSql = mSql & " Where Year(Days) =" & mYears & "  "
                    mSql = mSql & " And Month(Days) =" & mI & " "
                    mSql = mSql & " And Acccode =? "
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Acccode", TxtCode1.Text)
                        mReader = .ExecuteReader()
                    End With
                    mReader.Read()
                    If mReader.HasRows = True Then
                        If IsDBNull(mReader("Paymoneys")) = False Then
                            mPaymoney = mReader("Paymoneys")
                        Else
                            mPaymoney = 0
                        End If

                        myrow = myTable.NewRow()
                        myrow("Years") = mMonth & "/" & TxtYears.Text
                        myrow("Paymoneys") = mReader("Paymoneys")
                        myTable.Rows.Add(myrow)


                    End If
                    mReader.Close()
                Next


                mTableName = "Maindata"
                mCondition = "ปีที่  : " & TxtYears.Text & " รหัสรายจ่าย : " & TxtCode1.Text & "-" & LabelDes.Text & " "

            End If

            ' When no monthly row was added, the user is told nothing was found and no report
            ' opens; the Finally block still resets the cursor.
            If mDs.Tables(mTableName).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            ' The transaction starts only after all queries, because an OleDb connection with a
            ' pending transaction rejects commands whose Transaction property is not set, so the
            ' monthly ExecuteReader calls would fail if it began earlier.
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The template is loaded and compiled before the Item assignments, which set the
            ' variables Companyname, Printname and ShowCondition on the compiled report for its
            ' header.
            mReport.Load(mPath)
            mReport.Compile()
            mReport.Item("Companyname") = myCompanyName
            mReport.Item("Printname") = myUserName
            mReport.Item("ShowCondition") = mCondition
            ' RegData registers the DataSet, so the template's data source binds to the in-memory
            ' table named Maindata built above rather than to the database.
            mReport.RegData(mDs)
            mReport.Show()
            mTrans.Commit()
            myConn.Close()

            '---------------------------------------------------------------------
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            ' Finally resets the cursor and closes myConn on every path, including the early Exit
            ' Sub after the not-found notice.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Returns at once when mCandesign is False. Otherwise it opens the template for the current
    ''' mode in the report designer, with all of Maindata ordered by Docno registered as its data.
    ''' All four modes use the same query and differ only in template file. When Maindata is empty,
    ''' the not-found notice is shown and the designer does not open.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim mPath As String
        Dim mSql As String
        Dim mTableName As String
        Dim mDa As OleDb.OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReport As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '-----------------------------------------------------------------
            If RadioButton1.Checked = True Then
                mPath = myReportPath & "\Rep_chqanalysisbyyear.mrt"
                mSql = "Select * From Maindata Order By Docno"
            End If
            If RadioButton2.Checked = True Then
                mPath = myReportPath & "\Rep_chqanalysisbybankcode.mrt"
                mSql = "Select * From Maindata Order By Docno"
            End If
            If RadioButton3.Checked = True Then
                mPath = myReportPath & "\Rep_chqanalysisbyrecv.mrt"
                mSql = "Select * From Maindata Order By Docno"
            End If
            If RadioButton4.Checked = True Then
                mPath = myReportPath & "\Rep_chqanalysisbypay.mrt"
                mSql = "Select * From Maindata Order By Docno"
            End If
            mTableName = "Maindata"

            mDa = New OleDb.OleDbDataAdapter(mSql, myConn)
            mDs = New DataSet
            mDa.Fill(mDs, mTableName)

            If mDs.Tables(mTableName).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            mReport.Compile()
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mPath)
            mReport.RegData(mDs)
            ' Design opens the designer on the template loaded from mPath, the same file PrintData
            ' loads for this mode.
            mReport.Design()

            myConn.Close()
            '---------------------------------------------------------------------
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the Permission row for myUserCode and this form's name and copies Canopen, Canprint
    ''' and Candesign into the flags. The print and design buttons are disabled when their flag is
    ''' False. PrintData and DesignReport test the same flags, so F5 and F6 are gated as well.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCmd As New OleDb.OleDbCommand
        Dim mFormName As String = "Frm_repchqanalysis"
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Personcode=? "
            ' The form name is a fixed literal joined into the SQL, while the user code goes
            ' through a parameter.
            mSql = mSql & "And Formname='" & mFormName & "'"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myUserCode)
                mReader = .ExecuteReader()
            End With
            mReader.Read()
            If mReader.HasRows = True Then
                ' The columns go straight into Boolean fields, so each value must convert to
                ' Boolean; a failed conversion jumps to the Catch, and flags already assigned keep
                ' their new values.
                mCanopen = mReader("Canopen")
                mCanprint = mReader("Canprint")
                mCandesign = mReader("Candesign")

                If mCanprint = False Then
                    ToolStripPrint.Enabled = False      'ปุ่มพิมพ์
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False     'ปุ่มออกแบบ
                End If
                If mCanopen = False Then
                    myConn.Close()
                    ' Close is posted with BeginInvoke rather than called directly, because this
                    ' runs inside the Load handler; the form finishes loading and then closes.
                    Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                End If
            End If

            myConn.Close()
            '---------------------------------------------------------------------
        Catch ex As Exception
            ' On failure, any flags not yet assigned keep their True defaults, and the form stays
            ' open with both buttons enabled.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Switches to whole-year mode, hiding the code controls and resetting the year. The handler
    ''' runs both when the button becomes checked and when it becomes unchecked, and applies the
    ''' same settings either way.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        '"รายงานเชิงวิเคราะห์การรับจ่ายเงินประจำปี"

        Label3.Text = ""
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        TxtYears.Visible = True
        ' Same year rule as ClearText, so any mode switch replaces a year the user typed with the
        ' current one.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub
    ''' <summary>
    ''' Bank-code mode shows Label3, TxtCode1 and BtnSeek1 and empties the code, so a code picked in
    ''' another mode is not carried over. LabelDes is left as it was until the next lookup.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        '"รายงานเชิงวิเคราะห์การรับจ่ายเงินตามรหัสธนาคาร"

        Label3.Text = "รหัสธนาคาร"
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub
    ''' <summary>
    ''' Income-code mode uses the same layout as bank mode; BtnSeek1 then opens the account lookup
    ''' with ComboAcctype index 1.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        '"รายงานเชิงวิเคราะห์การรับจ่ายเงินตามรหัสรายได้"

        Label3.Text = "รหัสรายได้"
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        TxtYears.Visible = True
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub
    ''' <summary>
    ''' Expense-code mode uses the same layout; BtnSeek1 then opens the account lookup with
    ''' ComboAcctype index 2, and PrintData keeps only the payment sums.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' "รายงานเชิงวิเคราะห์การรับจ่ายเงินตามรหัสรายจ่าย"


        Label3.Text = "รหัสรายจ่าย"
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        TxtYears.Visible = True
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If
    End Sub
End Class
