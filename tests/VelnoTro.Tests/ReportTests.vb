Imports DevExpress.XtraEditors

''' <summary>Jobs 18 to 20: the summary, detail and yearly analysis reports.</summary>
Public Class ReportTests

    ''' <summary>
    ''' This is the condition line the reports show for the range set by OpenForDecember, with the
    ''' year in the Buddhist era: 2026 + 543 = 2569.
    ''' </summary>
    Private Const Range As String = "ตั้งแต่วันที่ : 1/12/2569 ถึงวันที่ : 31/12/2569"

    ''' <summary>Two banks, an income and an expense account, a payee, and deposits (Chktype 1) and
    ''' payments (2) in December 2026 (2569), before it, and after it.</summary>
    Private Shared Sub Seed(ByVal ui As Ui)
        ui.AddBank("KB01", "Kasikorn", "111")
        ui.AddBank("SC01", "Siam Commercial", "222")
        ' The third value marks the account type, 1 for the income code I01 and 2 for the expense
        ' code E01; the account lookups later list only codes of the chosen type.
        ui.Exec("Insert Into Acccode Values ('I01','Sales','1'),('E01','Rent','2')")
        ui.Exec("Insert Into Rcode (Rcode,Rtitle,Rname) Values ('R01','Mr.','Somchai')")
        ' Docno Days Chktype Bankcode Moneytype Chequeday Chequestatus Rcode Acccode Recvmoney Paymoney
        For Each mRow In {"B0 2007-12-31 1 KB01 1 - - - I01 9000 0", "B1 2008-01-01 1 KB01 1 - - - I01 1000 0",
                          "M1 2026-03-15 1 KB01 1 - - - I01 100 0", "B2 2026-11-30 2 SC01 2 2026-11-30 C R01 E01 0 400",
                          "D1 2026-12-05 1 KB01 2 2026-12-20 C - I01 500 0", "D2 2026-12-06 2 KB01 2 2026-12-21 N R01 E01 0 300",
                          "D3 2026-12-07 2 SC01 1 - - R01 E01 0 200", "D4 2026-12-08 1 SC01 1 - - - I01 800 0",
                          "X1 2027-01-02 2 KB01 2 2027-01-10 N R01 E01 0 50"}
            ' Each row string is split on spaces into eleven values in the order of the header
            ' comment, and a dash becomes DBNull, so no value may contain a space. B0, B1, M1 and
            ' B2 fall before the December range, D1 to D4 inside it, and X1 after it.
            ui.Exec("Insert Into Maindata (Docno,Days,Chktype,Bankcode,Moneytype,Chequeday,Chequestatus,Rcode,Acccode,Recvmoney,Paymoney,Times) Values (?,?,?,?,?,?,?,?,?,?,?,'09:00')",
                    mRow.Split(" "c).Select(Function(v) If(v = "-", CObj(DBNull.Value), v)).ToArray())
        Next
        ' Bankname is filled afterwards from Bankcode because the insert above does not list it.
        ui.Exec("Update Maindata Set Bankname=(Select Bankname From Bankcode b Where b.Bankcode=Maindata.Bankcode)")
    End Sub

    Private Shared Function OpenForDecember(Of T As Form)(ByVal ui As Ui) As T
        Seed(ui)
        Dim mForm = ui.Open(Of T)()
        ' VB date literals are month/day/year, so this range runs from the first to the last day
        ' of December.
        Ui.Find(Of DateEdit)(mForm, "Txtdaybegin").DateTime = #12/1/2026#
        Ui.Find(Of DateEdit)(mForm, "Txtdayend").DateTime = #12/31/2026#
        Return mForm
    End Function

    Private Shared Sub Choose(ByVal form As Form, ByVal radio As String, Optional ByVal setup As String = "")
        ' DoEvents lets the radio's click handlers run before the setup step touches the combo or
        ' the code box.
        Ui.Find(Of RadioButton)(form, "RadioButton" & radio).PerformClick()
        Application.DoEvents()
        ' A setup with one equals sign, such as ComboChequestatus=1, selects that index in the
        ' named combo box. Any other non-empty text, such as I01, is typed into TxtCode1, and an
        ' empty setup does nothing more.
        Dim mPart = setup.Split("="c)
        If mPart.Length = 2 Then
            Ui.Find(Of ComboBox)(form, mPart(0)).SelectedIndex = CInt(mPart(1))
        ElseIf setup <> "" Then
            Ui.Type(form, "TxtCode1", setup)
        End If
    End Sub

    ''' <summary>A column of the report's Maindata table, its values joined by commas.</summary>
    Private Shared Function Col(ByVal window As Form, ByVal column As String) As String
        ' Convert.ToString turns DBNull into an empty string. That is why the brought-forward row
        ' adds a leading empty entry, as in ,D1,D2, and why empty months show as nothing between
        ' commas.
        Return String.Join(",", Ui.ReportRows(window, "Maindata").Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(column))))
    End Function

    Private Shared Function Vars(ByVal window As Form) As Dictionary(Of String, String)
        ' The first line of the report text is skipped. Every other line must read Name = Value
        ' with a distinct name: a line without " = " makes Substring fail, and a repeated name
        ' makes ToDictionary throw.
        Return Ui.ReportText(window).Split({Environment.NewLine}, StringSplitOptions.None).Skip(1) _
            .ToDictionary(Function(l) l.Substring(0, l.IndexOf(" = ")), Function(l) l.Substring(l.IndexOf(" = ") + 3))
    End Function

    ''' <summary>Prints the checked report and checks its layout, variables and a column; then
    ''' designs it and checks the designer gets the layout and every Maindata row.</summary>
    Private Shared Sub PrintAndDesign(ByVal form As Form, ByVal layout As String, ByVal condition As String, ByVal column As String, ByVal values As String)
        Ui.Click(form, "ToolStripPrint")
        Dim mWindow = Ui.Report("Preview")
        ' The title must match exactly, so a wrong layout file for the chosen radio fails here.
        Assert.Equal("Preview - " & layout & ".mrt", mWindow.Text)
        Dim mVars = Vars(mWindow)
        Assert.Equal({myCompanyName, myUserName}, {mVars("Companyname"), mVars("Printname")})
        ' Contains is used because some forms add more to the condition line, such as a bank
        ' description in brackets.
        Assert.Contains(condition, mVars("ShowCondition"))
        Assert.Equal(values, Col(mWindow, column))
        ' Each window is closed before the next report opens, so only one report window is open at
        ' each step.
        mWindow.Close()
        Ui.Click(form, "ToolStripDesign")
        mWindow = Ui.Report("Designer")
        Assert.Equal("Designer - " & layout & ".mrt", mWindow.Text)
        ' The designer gets all nine seeded Maindata rows, whatever the radio, filter or date
        ' range.
        Assert.Equal(9, Ui.ReportRows(mWindow, "Maindata").Rows.Count)
        mWindow.Close()
    End Sub

    <Fact>
    Public Sub Repchq_prints_and_designs_each_summary_report()
        Using ui As New Ui
            Dim mForm = OpenForDecember(Of Frm_repchq)(ui)
            ' Radio, setup, layout, part of ShowCondition, the rows chosen (the brought-forward row has no Docno).
            For Each r In {({"1", "", "Rep_bankday", Range, ",D1,D2,D3,D4"}), ({"2", "", "Rep_banktype", "ประเภท : 1 = เงินสด", ",D3,D4"}),
                           ({"3", "I01", "Rep_bankinmoney", "รหัสรายได้ : I01", "D1,D4"}), ({"4", "E01", "Rep_bankpaymoney", "รหัสรายจ่าย : E01", "D2,D3"}),
                           ({"5", "", "Rep_banktotal", "", "KB01,SC01"}), ({"6", "", "Rep_chqbyday", Range, "D2"}),
                           ({"7", "", "Rep_chqbypayday", Range, "D2"}), ({"8", "", "Rep_chqbyrecvday", Range, "D1"}),
                           ({"9", "R01", "Rep_chqbyperson", "รหัสผู้รับเช็ค : R01", "D2"}),
                           ({"10", "", "Rep_chqbyrecvstatus", "สถานะเช็ค : C = Clearing", "D1"}),
                           ({"11", "ComboChequestatus=1", "Rep_chqbypaystatus", "สถานะเช็ค : N = No Clearing", "D2"}),
                           ({"12", "KB01", "Rep_bankdaybybank", Range, ",D1,D2"})}
                ' For example, radio 11 with ComboChequestatus=1 selects status N, so only the
                ' uncleared cheque payment D2 is printed, while radio 10 keeps the cleared cheque
                ' receipt D1.
                Choose(mForm, r(0), r(1))
                ' The compared column is Bankcodes for the per-bank total (radio 5), Docnos where
                ' the expected list starts with the empty brought-forward entry, and Docno
                ' otherwise.
                PrintAndDesign(mForm, r(2), r(3), If(r(0) = "5", "Bankcodes", If(r(4).StartsWith(","), "Docnos", "Docno")), r(4))
            Next
            ' No radio in the list may raise a message, not even a no-data warning.
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Repchqdetail_prints_and_designs_each_detail_report()
        Using ui As New Ui
            Dim mForm = OpenForDecember(Of Frm_repchqdetail)(ui)
            ' No detail report has a brought-forward row, so Docno is compared each time. Radio 9
            ' keeps both payments to R01, the cheque D2 and the cash D3, while the summary form's
            ' radio 9 kept only the cheque D2.
            For Each r In {({"1", "", "Rep_chqrecvdetailbydays", Range, "D1,D4"}), ({"2", "", "Rep_chqpaydetailbydays", Range, "D2,D3"}),
                           ({"3", "KB01", "Rep_chqrecvdetailbybank", "รหัสธนาคาร : KB01", "D1"}),
                           ({"4", "SC01", "Rep_chqpaydetailbybank", "รหัสธนาคาร : SC01", "D3"}),
                           ({"5", "", "Rep_chqrecvdetailbytype", "ชนิด : 1 = เงินสด", "D4"}),
                           ({"6", "ComboMoneytype=1", "Rep_chqpaydetailbytype", "ชนิด : 2 = เช็ค", "D2"}),
                           ({"7", "I01", "Rep_chqrecvdetailbyacc", "รหัสรายได้ : I01", "D1,D4"}),
                           ({"8", "E01", "Rep_chqpaydetailbyacc", "รหัสรายจ่าย : E01", "D2,D3"}),
                           ({"9", "R01", "Rep_chqpaydetailbyrcode", "รหัสผู้รับเงิน : R01", "D2,D3"}),
                           ({"10", "", "Rep_chqrecvdetailbychqday", Range, "D1"}), ({"11", "", "Rep_chqpaydetailbychqday", Range, "D2"})}
                Choose(mForm, r(0), r(1))
                PrintAndDesign(mForm, r(2), r(3), "Docno", r(4))
            Next
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Repchqanalysis_prints_and_designs_the_twelve_months_of_each_yearly_report()
        Using ui As New Ui
            Seed(ui)
            Dim mForm = ui.Open(Of Frm_repchqanalysis)()
            ' Each list gives the twelve months of 2569 in order. December's overall total is 500
            ' - 300 - 200 + 800 = 800, and November shows B2's payment as -400. Months without
            ' rows show 0 in Totalall but nothing in Recvmoneys and Paymoneys, where December for
            ' I01 is 500 + 800 = 1300.
            For Each r In {({"1", "", "Rep_chqanalysisbyyear", "ปีที่  : 2569", "Totalall", "0,0,100,0,0,0,0,0,0,0,-400,800"}),
                           ({"2", "KB01", "Rep_chqanalysisbybankcode", "รหัสธนาคาร : KB01", "Totalall", "0,0,100,0,0,0,0,0,0,0,0,200"}),
                           ({"3", "I01", "Rep_chqanalysisbyrecv", "รหัสรายรับ : I01", "Recvmoneys", ",,100,,,,,,,,,1300"}),
                           ({"4", "E01", "Rep_chqanalysisbypay", "รหัสรายจ่าย : E01", "Paymoneys", ",,,,,,,,,,400,500"})}
                Choose(mForm, r(0), r(1))
                ' The year is typed after the radio is chosen, once for each report in turn.
                Ui.Type(mForm, "TxtYears", "2569")
                PrintAndDesign(mForm, r(2), r(3), r(4), r(5))
            Next
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Day_books_bring_forward_from_1_January_2551_and_run_the_balance()
        Using ui As New Ui
            Dim mForm = OpenForDecember(Of Frm_repchq)(ui)
            ' Brought forward: B1 1000 and M1 100 in, B2 400 out; B0 (2007) is before 1/1/2551.
            For Each r In {({"1", "", "700,1200,900,700,1500"}), ({"2", "", "1100,900,1700"}),
                           ({"12", "KB01", "1100,1600,1300"}), ({"5", "", "10250,200"})}
                ' Radio 1 opens at 1000 + 100 - 400 = 700 and runs +500, -300, -200, +800 to 1500.
                ' Radio 2 keeps only cash rows, so the cheque B2 drops out and it opens at 1100,
                ' while radio 12 keeps only KB01. Radio 5 totals each bank over every row, before
                ' and after the range: KB01 is 9000 + 1000 + 100 + 500 - 300 - 50 = 10250, and
                ' SC01 is -400 - 200 + 800 = 200.
                Choose(mForm, r(0), r(1))
                Ui.Click(mForm, "ToolStripPrint")
                Dim mWindow = Ui.Report("Preview")
                Assert.Equal(r(2), Col(mWindow, "Totalall"))
                If r(0) = "1" Then
                    Dim mFirst = Ui.ReportRows(mWindow, "Maindata").Rows(0)
                    ' The brought-forward row is dated on the first day of the cut-off year. It
                    ' carries the summed receipts 1100 and payments 400 as decimals, whose
                    ' difference is the opening 700.
                    Assert.Equal({CObj(#1/1/2008#), "ยอดยกมา", 1100D, 400D}, {mFirst("Dayss"), mFirst("Accdess"), mFirst("Recvmoneys"), mFirst("Paymoneys")})
                End If
                mWindow.Close()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Analysis_reads_the_year_box_in_Buddhist_years()
        Using ui As New Ui
            Seed(ui)
            Dim mForm = ui.Open(Of Frm_repchqanalysis)()
            ' The box starts at the current year in the Buddhist era, the Gregorian year plus 543.
            Assert.Equal((Date.Now.Year + 543).ToString(), Ui.Find(Of TextBox)(mForm, "TxtYears").Text)
            ' The Buddhist 2570 and the Gregorian 2027 select the same data, only X1 with 50 paid
            ' in its first month, and the month labels keep the year as typed.
            For Each mYear In {"2570", "2027"}
                Ui.Type(mForm, "TxtYears", mYear)
                Ui.Click(mForm, "ToolStripPrint")
                Dim mWindow = Ui.Report("Preview")
                Assert.Equal("01/" & mYear, Col(mWindow, "Years").Split(","c)(0))
                Assert.Equal("50,,,,,,,,,,,", Col(mWindow, "Paymoneys"))
                mWindow.Close()
            Next
        End Using
    End Sub

    ''' <summary>Clicks the radio, picks the code in the lookup dialog of type T, and returns the
    ''' codes the dialog listed, then the form's code box and description.</summary>
    Private Shared Function Seek(Of T As Form)(ByVal ui As Ui, ByVal form As Form, ByVal radio As String, ByVal code As String) As String
        Dim mListed = ""
        ' Choose is called without a setup, so nothing is typed before the lookup fills the code
        ' box.
        Choose(form, radio)
        ui.InDialog(Of T)(
            Sub(d)
                ' The first grid column holds the code. IndexOf gives -1 when the wanted code is
                ' not listed, and the double-click picks the found row to return it to the form.
                Dim mCodes = Ui.GridRows(d).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList()
                mListed = String.Join(",", mCodes)
                Ui.DoubleClickRow(d, mCodes.IndexOf(code))
            End Sub)
        Ui.Click(form, "BtnSeek1")
        Return mListed & " > " & Ui.Find(Of TextBox)(form, "TxtCode1").Text & " " & Ui.Find(Of Label)(form, "LabelDes").Text
    End Function

    <Fact>
    Public Sub Seek_buttons_open_the_lookup_of_the_chosen_report()
        Using ui As New Ui
            Dim mForm As Form = OpenForDecember(Of Frm_repchq)(ui)
            ' The account lookup lists only codes of the radio's type: just I01 for the income
            ' report and just E01 for the expense report.
            Assert.Equal("I01 > I01 Sales", Seek(Of Frm_seekacccode)(ui, mForm, "3", "I01"))
            Assert.Equal("E01 > E01 Rent", Seek(Of Frm_seekacccode)(ui, mForm, "4", "E01"))
            Assert.Equal("R01 > R01 Mr. Somchai", Seek(Of Frm_seekrcode)(ui, mForm, "9", "R01"))
            Assert.Equal("KB01,SC01 > KB01 Kasikorn Silom 111", Seek(Of Frm_seekbankcode)(ui, mForm, "12", "KB01"))
            ' The description goes into the report's condition line.
            Ui.Click(mForm, "ToolStripPrint")
            ' The bank description picked in the lookup is appended to the date range in brackets.
            Assert.Equal(Range & " [ Kasikorn Silom 111 ]", Vars(Ui.Report("Preview"))("ShowCondition"))

            mForm = ui.Open(Of Frm_repchqdetail)()
            ' The detail form describes the bank with more fields than the summary form, and the
            ' analysis form below gives its name alone.
            Assert.Equal("KB01,SC01 > SC01 Siam Commercial สาขาSilom  ชื่อบัญชี VelnoTro Co.  เลขที่บัญชี 222", Seek(Of Frm_seekbankcode)(ui, mForm, "4", "SC01"))
            Assert.Equal("I01 > I01 Sales", Seek(Of Frm_seekacccode)(ui, mForm, "7", "I01"))
            Assert.Equal("E01 > E01 Rent", Seek(Of Frm_seekacccode)(ui, mForm, "8", "E01"))
            Assert.Equal("R01 > R01 Mr. Somchai", Seek(Of Frm_seekrcode)(ui, mForm, "9", "R01"))

            mForm = ui.Open(Of Frm_repchqanalysis)()
            Assert.Equal("KB01,SC01 > KB01 Kasikorn", Seek(Of Frm_seekbankcode)(ui, mForm, "2", "KB01"))
            Assert.Equal("I01 > I01 Sales", Seek(Of Frm_seekacccode)(ui, mForm, "3", "I01"))
            Assert.Equal("E01 > E01 Rent", Seek(Of Frm_seekacccode)(ui, mForm, "4", "E01"))
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Reports_with_no_rows_say_so_but_the_day_book_still_brings_forward()
        Using ui As New Ui
            Dim mSummary = ui.Open(Of Frm_repchq)()
            Dim mDetail = ui.Open(Of Frm_repchqdetail)()
            For Each mForm As Form In {mSummary, mDetail, ui.Open(Of Frm_repchqanalysis)()}
                ' Design with no rows also stops at the no-data warning. These three clicks, the
                ' detail print and the summary print for I01 account for the five messages.
                Ui.Click(mForm, "ToolStripDesign")
            Next
            Ui.Click(mDetail, "ToolStripPrint")
            Choose(mSummary, "3", "I01")
            Ui.Click(mSummary, "ToolStripPrint")
            Assert.Equal(Enumerable.Repeat("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", 5), ui.Messages)
            ' No report window, preview or designer, is left open.
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(w) w.Name.StartsWith("StiReport"))

            Choose(mSummary, "1")
            Ui.Click(mSummary, "ToolStripPrint")
            ' Even with no rows at all, the day book prints its single brought-forward row with a
            ' total of 0.
            Assert.Equal("ยอดยกมา 0", Col(Ui.Report("Preview"), "Accdess") & " " & Col(Ui.Report("Preview"), "Totalall"))
        End Using
    End Sub
End Class
