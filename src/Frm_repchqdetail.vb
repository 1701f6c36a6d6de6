' Builds cheque detail reports from the Maindata table, filtered by a date range and the report
' option the user selects, and opens them in the Stimulsoft viewer or designer. Loading the form
' first reads this user's rights for the form into three flags, then resets the inputs. Each
' option button's Click handler shows only the inputs that option needs. The seek button opens a
' lookup dialog for the chosen kind of code, and ShowData then fills the code box and the
' description label from it. PrintData and DesignReport pick the same report file for each option.
' Every database step reopens the shared myConn from myStrConn and closes it when done.
Imports System.Data.OleDb

Public Class Frm_repchqdetail

#Region "Constanct"
    ''' <summary>
    ''' Permission flags start as True and stay True unless CleckPermission finds a Permission row
    ''' for this user and form. PrintData and DesignReport test these flags themselves, so the F5
    ''' and F6 keys are blocked even though they bypass the disabled toolbar buttons.
    ''' </summary>
    Private mCanopen As Boolean = True, mCanprint As Boolean = True, mCandesign As Boolean = True
#End Region

    ''' <summary>
    ''' Permissions are read before ClearText, so the form may already have a close queued by
    ''' CleckPermission when the inputs are reset.
    ''' </summary>
    Private Sub Frm_repchqdetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Enter and Down both move focus forward by simulating Tab, and Up simulates Shift+Tab. F4
    ''' resets the inputs, F5 prints, F6 opens the designer and F9 closes the form.
    ''' </summary>
    Private Sub Frm_repchqdetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' In SendKeys syntax "+" means Shift, so this moves focus to the previous control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        ' F5 and F6 do not test the permission flags here; PrintData and DesignReport each return
        ' at once when their flag is False.
        If e.KeyCode = Keys.F5 Then
            PrintData()
        End If
        If e.KeyCode = Keys.F6 Then
            DesignReport()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled, so the key that KeyDown already turned into a Tab is
    ''' not processed a second time by the focused control.
    ''' </summary>
    Private Sub Frm_repchqdetail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form back into the layout of the first option: a date range only, with the code
    ''' box, seek button and cheque-type combo hidden. The code and the description are emptied so
    ''' that old values cannot reach a report header.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        LabelDes.Text = ""
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        ' Both dates are set to the current moment, so the default range covers the current day
        ' only.
        Txtdaybegin.DateTime = Date.Now()
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now()
        ComboMoneytype.Visible = False
        ' Setting Checked in code does not raise RadioButton1's Click handler, which is why this
        ' method repeats that handler's visibility settings itself.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()
    End Sub

    ''' <summary>
    ''' Each branch opens the lookup dialog that matches the checked option and waits for it to
    ''' close. It then passes myFormParameterStrA to ShowData, which fills the code box and the
    ''' description. Options with no lookup do nothing, and the seek button is hidden for them
    ''' anyway.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton3.Checked = True Then
            Dim myFormSeekbankcode As New Frm_seekbankcode()
            myFormSeekbankcode.Location = New Point(159, 101)
            myFormSeekbankcode.ShowDialog(Me)
            ' The code is read from myFormParameterStrA only after ShowDialog returns. If that
            ' value is empty, ShowData exits and leaves the code box unchanged.
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton4.Checked = True Then
            Dim myFormSeekbankcode As New Frm_seekbankcode()
            myFormSeekbankcode.Location = New Point(159, 101)
            myFormSeekbankcode.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton7.Checked = True Then
            Dim myFormSeekacccode As New Frm_seekacccode()
            myFormSeekacccode.Location = New Point(159, 101)
            ' Preselects index 1 in the account lookup's type combo for the income-code option.
            ' The expense-code branch below uses index 2.
            myFormSeekacccode.ComboAcctype.SelectedIndex = 1
            myFormSeekacccode.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton8.Checked = True Then
            Dim myFormSeekacccode As New Frm_seekacccode()
            myFormSeekacccode.Location = New Point(159, 101)
            myFormSeekacccode.ComboAcctype.SelectedIndex = 2
            myFormSeekacccode.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton9.Checked = True Then
            Dim myFormSeekrcode As New Frm_seekrcode()
            myFormSeekrcode.Location = New Point(159, 101)
            myFormSeekrcode.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If

    End Sub

    ''' <summary>
    ''' Looks up SeekCode in the table that matches the checked option: Bankcode for options 3 and
    ''' 4, Acccode for 7 and 8, Rcode for 9. It writes the stored code into TxtCode1 and a readable
    ''' description into LabelDes. PrintData later puts both into the report header and uses
    ''' TxtCode1 as the filter value.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim myCmd As New OleDbCommand
        Dim mySQL As String
        Dim myDr As OleDbDataReader
        Try
            ' An empty code does nothing, so the code box and the label keep whatever they held
            ' before.
            If SeekCode.Length = 0 Then
                Exit Sub
            Else
                ' The shared connection is closed first if it is open, then reopened with the
                ' current connection string, so every lookup starts from a fresh open connection.
                With myConn
                    If .State = ConnectionState.Open Then
                        .Close()
                    End If
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' In VB, "=" binds tighter than Or, so this reads as RadioButton3.Checked Or
                ' (RadioButton4.Checked = True). That is true when either bank option is checked.
                If RadioButton3.Checked Or RadioButton4.Checked = True Then
                    mySQL = "Select * From Bankcode Where Bankcode=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        ' OleDb binds "?" placeholders by position, not by name, so the name given
                        ' here has no effect on which value goes where.
                        .Parameters.AddWithValue("@Bankcode", SeekCode)
                        myDr = .ExecuteReader
                    End With
                    ' HasRows reports whether the query returned anything, whatever Read did. When
                    ' a row exists, Read has already moved onto it, so the Item calls below read
                    ' that first row.
                    myDr.Read()
                    If myDr.HasRows Then
                        ' The code box is refilled from the database row, so the text shown is the
                        ' stored code, not the typed or passed value.
                        TxtCode1.Text = myDr.Item("Bankcode")
                        If myDr.Item("Bankname") <> "" Then
                            ' The bank description joins the bank name, branch, account name and
                            ' account number, with Thai captions between the parts. It is built
                            ' only when the bank name is not empty.
                            LabelDes.Text = myDr.Item("Bankname") & " สาขา" & myDr.Item("Bankbranch") & "  ชื่อบัญชี " & myDr.Item("Bankaccname") & "  เลขที่บัญชี " & myDr.Item("Bankaccno")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        ' An unknown code clears both the code box and the description, so a later
                        ' report is not filtered by a code that does not exist.
                        TxtCode1.Text = ""
                        LabelDes.Text = ""
                    End If
                    myDr.Close()
                End If
                ' Account lookup, used by both the income option (7) and the expense option (8).
                ' Only Accdes is shown as the description.
                If RadioButton7.Checked Or RadioButton8.Checked = True Then
                    mySQL = "Select * From Acccode Where Acccode=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Acccode", SeekCode)
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If myDr.HasRows Then
                        TxtCode1.Text = myDr.Item("Acccode")
                        If myDr.Item("Accdes") <> "" Then
                            LabelDes.Text = myDr.Item("Accdes")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCode1.Text = ""
                        LabelDes.Text = ""
                    End If
                    myDr.Close()
                End If

                ' Lookup for option 9. The description is the title, a space, and then the name,
                ' and it is built only when the name is not empty.
                If RadioButton9.Checked = True Then
                    mySQL = "Select * From Rcode Where Rcode=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Rcode", SeekCode)
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If myDr.HasRows Then
                        TxtCode1.Text = myDr.Item("Rcode")
                        If myDr.Item("Rname") <> "" Then
                            LabelDes.Text = myDr.Item("Rtitle") & " " & myDr.Item("Rname")
                        Else
                            LabelDes.Text = ""
                        End If
                    Else
                        TxtCode1.Text = ""
                        LabelDes.Text = ""
                    End If
                    myDr.Close()
                End If

                ' On success the connection is closed here; on any exception the Catch block
                ' closes it after showing the error text.
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                    "Message", System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Exclamation)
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
    ''' Builds a query for the checked option, fills the DataSet table "Maindata", and builds the
    ''' header text myFormula. It then loads the matching .mrt file from myReportPath, passes the
    ''' header, company name and user name to the report, and shows it in the viewer. Every option
    ''' limits rows to the date range and orders them by Docno; most options also add one more
    ''' filter.
    ''' </summary>
    Private Sub PrintData()
        Dim myFormula As String
        Try
            ' Returns at once when the user has no print right; this also covers the F5 key, which
            ' does not pass through the disabled toolbar button.
            If mCanprint = False Then Exit Sub
            Dim myStiReport As New Stimulsoft.Report.StiReport
            Dim myDA As OleDbDataAdapter
            Dim myDS As DataSet
            Dim mySQL As String
            Dim myReportfile As String
            Dim myTable As String

            ' The wait cursor is restored in Finally, whether the report opens, finds no rows or
            ' fails.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Options 1, 3, 5 and 7 select Chktype '1' and use the "recv" report files. Options 2,
            ' 4, 6, 8 and 9 select Chktype '2' and use the "pay" files.
            If RadioButton1.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbydays.mrt"
                ' The two dates go through SeekDate and are pasted into the SQL text, while code
                ' filters in later branches are bound as parameters. The range uses Between, so
                ' both end days are included.
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='1' Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton2.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbydays.mrt"
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='2' Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton3.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbybank.mrt"
                ' Only one "?" appears in this statement, so the single parameter added next fills
                ' the Bankcode filter.
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='1' " & " And Bankcode=?  Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDA.SelectCommand.Parameters.AddWithValue("@Bankcode", TxtCode1.Text)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "รหัสธนาคาร : " & TxtCode1.Text & "-" & LabelDes.Text & "   ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton4.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbybank.mrt"
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='2' " & " And Bankcode=?  Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDA.SelectCommand.Parameters.AddWithValue("@Bankcode", TxtCode1.Text)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "รหัสธนาคาร : " & TxtCode1.Text & "-" & LabelDes.Text & "   ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton5.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbytype.mrt"
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='1' " & " And Moneytype=?  Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                ' Only the first character of the combo text is sent as Moneytype. For example, an
                ' item whose text begins with "2" filters on Moneytype '2'.
                myDA.SelectCommand.Parameters.AddWithValue("@Moneytype", Mid(ComboMoneytype.Text, 1, 1))
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "ชนิด : " & ComboMoneytype.Text & "   ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton6.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbytype.mrt"
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='2' " & " And Moneytype=?  Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDA.SelectCommand.Parameters.AddWithValue("@Moneytype", Mid(ComboMoneytype.Text, 1, 1))
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "ชนิด : " & ComboMoneytype.Text & "   ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton7.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbyacc.mrt"
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='1' " & " And Acccode=?  Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDA.SelectCommand.Parameters.AddWithValue("@Acccode", TxtCode1.Text)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                ' The header joins a Thai caption, the code, a hyphen and LabelDes, then the two
                ' dates as shown in the date boxes. For example, code "A01" with description
                ' "Sales" gives the segment "A01-Sales".
                myFormula = "รหัสรายได้ : " & TxtCode1.Text & "-" & LabelDes.Text & "   ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton8.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbyacc.mrt"
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='2' " & " And Acccode=?  Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDA.SelectCommand.Parameters.AddWithValue("@Acccode", TxtCode1.Text)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "รหัสรายจ่าย : " & TxtCode1.Text & "-" & LabelDes.Text & "   ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton9.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbyrcode.mrt"
                ' The payee-code report exists only for Chktype '2', so option 9 has no "recv"
                ' form.
                mySQL = " Select * From Maindata Where Days Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='2' " & " And Rcode=?  Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDA.SelectCommand.Parameters.AddWithValue("@Rcode", TxtCode1.Text)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "รหัสผู้รับเงิน : " & TxtCode1.Text & "-" & LabelDes.Text & "   ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If

            If RadioButton10.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbychqday.mrt"
                ' Options 10 and 11 filter on Chequeday instead of Days and always require
                ' Moneytype '2', whatever the combo holds.
                mySQL = " Select * From Maindata Where Chequeday Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='1' " & " And Moneytype='2' Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If
            If RadioButton11.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbychqday.mrt"
                mySQL = " Select * From Maindata Where Chequeday  Between  " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And Chktype='2' " & " And Moneytype='2' Order by Docno "
                myDA = New OleDbDataAdapter(mySQL, myConn)
                myDS = New DataSet
                myDA.Fill(myDS, "Maindata")
                myTable = "Maindata"
                myFormula = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " "
            End If

            ' An empty result shows a message and stops before any report file is loaded.
            If myDS.Tables(myTable).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", _
                        "Message", System.Windows.Forms.MessageBoxButtons.OK, _
                        System.Windows.Forms.MessageBoxIcon.Asterisk)
                ' Finally still runs after this Exit Sub, so the cursor is restored and Close is
                ' called a second time.
                myConn.Close()
                Exit Sub
            End If

            ' The script language is set before Load and Compile, and the variables below are
            ' assigned afterwards through the report's indexer on the compiled report.
            myStiReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myStiReport.Load(myReportfile)
            myStiReport.Compile()
            ' Companyname, Printname and ShowCondition are variables that each .mrt file is
            ' expected to read; ShowCondition carries the filter text built above.
            myStiReport("Companyname") = myCompanyName
            myStiReport("Printname") = myUserName
            myStiReport("ShowCondition") = myFormula
            ' Registers the DataSet, so the report's data source named after the "Maindata" table
            ' receives the rows that were just filled.
            myStiReport.RegData(myDS)
            myStiReport.Show()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                    "Message", System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Exclamation)
        Finally
            ' Runs on every path out of the Try, including the no-data exit and any exception.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer on the same report file that PrintData would use for the
    ''' checked option. It feeds the designer the whole Maindata table rather than a filtered set,
    ''' with no header variables set.
    ''' </summary>
    Private Sub DesignReport()
        ' Returns at once when the user has no design right, which also blocks the F6 key.
        If mCandesign = False Then Exit Sub
        Dim myStiReport As New Stimulsoft.Report.StiReport
        Dim myDA As OleDbDataAdapter
        Dim myDS As DataSet
        Dim myReportfile As String ''ที่เก็บไฟล์
        Dim mySQL As String
        Dim myTable As String

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbydays.mrt"
                ' Every design branch uses the same unfiltered query, so the branches differ only
                ' in the report file they pick.
                mySQL = "Select * From Maindata Order By Docno"
            End If
            If RadioButton2.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbydays.mrt"
                mySQL = "Select * From Maindata Order By Docno"
            End If
            If RadioButton3.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbybank.mrt"
                mySQL = "Select * From Maindata Order By Docno"
            End If
            If RadioButton4.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbybank.mrt"
                mySQL = "Select * From Maindata Order By Docno"
            End If
            If RadioButton5.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbytype.mrt"
                mySQL = "Select * From Maindata Order By Docno"
            End If
            If RadioButton6.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbytype.mrt"
                mySQL = "Select * From Maindata Order By Docno"
            End If
            If RadioButton7.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbyacc.mrt"
                mySQL = "Select * From Maindata Order By Docno"
            End If
            If RadioButton8.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbyacc.mrt"
                mySQL = "Select * From Maindata Order By Docno "
            End If
            If RadioButton9.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbyrcode.mrt"
                mySQL = "Select * From Maindata Order By Docno "
            End If
            If RadioButton10.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqrecvdetailbychqday.mrt"
                mySQL = "Select * From Maindata Order By Docno"
            End If
            If RadioButton11.Checked = True Then
                myReportfile = myReportPath & "\Rep_chqpaydetailbychqday.mrt"
                mySQL = "Select * From Maindata Order By Docno"
            End If

            ' The fill is shared by all options after the branch has chosen the file.
            myTable = "Maindata"
            myDA = New OleDbDataAdapter(mySQL, myConn)
            myDS = New DataSet
            myDA.Fill(myDS, myTable)

            ' An empty Maindata table stops the designer from opening, so an empty database cannot
            ' be used to design these reports.
            If myDS.Tables(myTable).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", _
                        "Message", System.Windows.Forms.MessageBoxButtons.OK, _
                        System.Windows.Forms.MessageBoxIcon.Asterisk)
                myConn.Close()
                Exit Sub
            End If
            ' The report is compiled before Load, so the designer receives the loaded file
            ' together with the registered data.
            myStiReport.Compile()
            myStiReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myStiReport.Load(myReportfile)
            myStiReport.RegData(myDS)
            myStiReport.Design()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                    "Message", System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the Permission row that matches myUserCode and this form's name, copies its three
    ''' columns into the flags, and disables toolbar buttons for rights the user lacks. If no row
    ''' matches, the flags keep their True defaults and everything stays enabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As New OleDbCommand
        Dim myDr As OleDbDataReader
        Dim mySQL As String
        Dim myFormname As String = "Frm_repchqdetail"
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Two positional "?" placeholders, filled in order by the person code and then the
            ' form name.
            mySQL = "Select * From Permission Where Personcode=? "
            mySQL = mySQL & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormname)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            ' Only the first matching row is used, and a missing row changes nothing.
            If myDr.HasRows Then
                ' CBool turns the stored column values into Boolean flags; a value that cannot be
                ' converted raises an exception and goes to the Catch block.
                mCanopen = CBool(myDr.Item("Canopen"))
                mCanprint = CBool(myDr.Item("Canprint"))
                mCandesign = CBool(myDr.Item("Candesign"))
                If mCanprint = False Then ToolStripPrint.Enabled = False
                ' Closing is posted through BeginInvoke, so it runs after the Load handler and
                ' ClearText have returned, not inside Load.
                If mCanopen = False Then myConn.Close() : Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            ' The connection is closed whether or not a row was found.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                         "Message", System.Windows.Forms.MessageBoxButtons.OK, _
                         System.Windows.Forms.MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Options 1, 2, 10 and 11 need only the date range, so the code box, seek button and
    ''' cheque-type combo are hidden and any old code is cleared.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboMoneytype.Visible = False
    End Sub

    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboMoneytype.Visible = False
    End Sub

    ''' <summary>
    ''' The bank options show the code box and the seek button under a bank-code caption. The code
    ''' is cleared so that a code of another kind cannot become the filter.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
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
    End Sub

    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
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
    End Sub

    ''' <summary>
    ''' The cheque-type options show the combo instead of the code box, and index 0 is selected so
    ''' that PrintData's first-character filter always has text to read.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label3.Text = "ชนิดเช็ค"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboMoneytype.Visible = True
        ComboMoneytype.SelectedIndex = 0
    End Sub

    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label3.Text = "ชนิดเช็ค"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboMoneytype.Visible = True
        ComboMoneytype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The income-code option shows the code box and the seek button; the seek button then opens
    ''' the account lookup with type index 1.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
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
    End Sub

    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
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
    End Sub

    ''' <summary>
    ''' The payee option shows the code box and the seek button; the seek button opens the Rcode
    ''' lookup, and the value becomes the Rcode filter in PrintData.
    ''' </summary>
    Private Sub RadioButton9__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        Label3.Text = "รหัสผู้รับเงิน"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboMoneytype.Visible = False
    End Sub

    ''' <summary>
    ''' The cheque-date options hide the code inputs; the same two date boxes are then used as the
    ''' Chequeday range instead of the Days range.
    ''' </summary>
    Private Sub RadioButton10__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboMoneytype.Visible = False
    End Sub
    Private Sub RadioButton11__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboMoneytype.Visible = False
    End Sub

End Class
