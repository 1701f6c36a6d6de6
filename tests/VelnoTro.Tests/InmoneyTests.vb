Imports DevExpress.XtraEditors

Public Class InmoneyTests

    <Fact>
    Public Sub Print_shows_the_days_deposits()
        Using ui As New Ui
            ui.Exec("Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Recvmoney,Paymoney) Values ('D1','2026-12-10','09:00','1','KB01',500,0)")
            ui.Exec("Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Recvmoney,Paymoney) Values ('D2','2026-12-11','09:00','1','KB01',700,0)")
            ui.Exec("Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Recvmoney,Paymoney) Values ('P1','2026-12-10','10:00','2','KB01',0,900)")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            ' VB date literals are month/day/year, so this is 10 December 2026. Of the three rows
            ' only D1 is a deposit (Chktype '1') on that day: D2 is dated the next day and P1 is a
            ' payment (Chktype '2').
            Ui.Find(Of DevExpress.XtraEditors.DateEdit)(mForm, "TxtDays").DateTime = #12/10/2026#
            Ui.Click(mForm, "ToolStripPrint")
            Dim mWindow = Ui.Report("Preview")
            Assert.Contains("Rep_inmoneybyday.mrt", mWindow.Text)
            Dim mText = Ui.ReportText(mWindow)
            Assert.Contains("Companyname = " & myCompanyName, mText)
            Assert.Contains("Printname = " & myUserName, mText)
            ' The heading prints the day and month with the Buddhist-era year, 2026 + 543 = 2569,
            ' although the rows were stored with the Christian year.
            Assert.Contains("ShowCondition = ประจำวันที่ : 10/12/2569", mText)
            Assert.Equal({"D1"}, Ui.ReportRows(mWindow, "Maindata").Rows.Cast(Of DataRow).Select(Function(r) r("Docno")))
        End Using
    End Sub

    <Fact>
    Public Sub Design_lists_every_deposit_and_print_of_an_empty_day_says_so()
        Using ui As New Ui
            AddDeposit(ui, "D1", "2026-12-10", "KB01", 500, "")
            AddDeposit(ui, "D2", "2026-12-11", "KB01", 700, "")
            ' P1 is a payment (Chktype '2'). The designer expects D1 and D2, so design ignores the
            ' day but still keeps to deposits.
            ui.Exec("Insert Into Maindata (Docno,Days,Chktype,Bankcode,Paymoney) Values ('P1','2026-12-10','2','KB01',900)")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            Ui.Click(mForm, "ToolStripDesign")
            Dim mWindow = Ui.Report("Designer")
            Assert.Contains("Rep_inmoneybyday.mrt", mWindow.Text)
            Assert.Equal({"D1", "D2"}, Ui.ReportRows(mWindow, "Maindata").Rows.Cast(Of DataRow).Select(Function(r) r("Docno")))

            ' No row is dated 12 December, so print stops at the no-data message instead of
            ' opening a preview.
            Ui.Find(Of DateEdit)(mForm, "TxtDays").DateTime = #12/12/2026#
            Ui.Click(mForm, "ToolStripPrint")
            Assert.Equal({"ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! "}, ui.Messages)
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f.Name = "StiReportPreview")
            ' Only the design click left a log row, with Eventdata S. The refused print logged
            ' nothing.
            Assert.Equal({"S"}, Ui.Column(ui.Rows("Select Eventdata From Programlog"), "Eventdata"))
        End Using
    End Sub

    <Fact>
    Public Sub Save_numbers_from_the_counter_after_R_then_edit_and_delete_each_logged()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ' The counter starts at 41, so each BtnAutorun offers the prefix plus RunDigit(counter
            ' + 1). The first click gives IN000042; after that save moves the counter to 42, the
            ' second gives IN000043.
            ui.Exec("Update Docno Set Maindatadocref='IN', Maindatadocrun=41")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            For Each mAmount In {1500.5D, 700D}
                Ui.Click(mForm, "BtnAutorun")
                Ui.Find(Of DateEdit)(mForm, "TxtDays").DateTime = #12/10/2026#
                Ui.Type(mForm, "TxtBankcode", "KB01")
                ' Leaving TxtBankcode looks the code up, which is how Bankname and Bankaccno reach
                ' the saved row checked below.
                Ui.Leave(mForm, "TxtBankcode")
                Ui.Find(Of CalcEdit)(mForm, "TxtRecvmoney").Value = mAmount
                Ui.Click(mForm, "ToolStripSave")
                ' A successful save clears the form, which leaves TxtDocno empty for the next
                ' BtnAutorun.
                Assert.Equal("", Ui.Find(Of TextBox)(mForm, "TxtDocno").Text)
            Next
            Dim mRows = ui.Rows("Select * From Maindata Order By Docno")
            Assert.Equal({"IN000042", "IN000043"}, Ui.Column(mRows, "Docno"))
            Assert.Equal({"1", "Kasikorn", "111-1-11111-1", "2026-12-10"},
                         {mRows.Rows(0)("Chktype"), mRows.Rows(0)("Bankname"), mRows.Rows(0)("Bankaccno"), CDate(mRows.Rows(0)("Days")).ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)})
            Assert.Equal({1500.5D, 700D}, Ui.Column(mRows, "Recvmoney").Select(Function(v) CDec(v)))
            ' Two saves moved the stored counter from 41 to 43. It advances on save, not on
            ' BtnAutorun, since a declined save after BtnAutorun leaves it unchanged in the next
            ' test.
            Assert.Equal(43L, ui.Rows("Select Maindatadocrun From Docno").Rows(0)(0))

            ' Typing an existing number and leaving the box loads that row, so the following save
            ' is an edit (log E) rather than an add.
            Ui.Type(mForm, "TxtDocno", "IN000042")
            Ui.Leave(mForm, "TxtDocno")
            Ui.Find(Of CalcEdit)(mForm, "TxtRecvmoney").Value = 1800
            Ui.Click(mForm, "ToolStripSave")
            ' There is no Leave here: the typed number alone lets the delete find IN000043.
            Ui.Type(mForm, "TxtDocno", "IN000043")
            Ui.Click(mForm, "ToolStripDel")

            mRows = ui.Rows("Select * From Maindata")
            Assert.Equal({"IN000042"}, Ui.Column(mRows, "Docno"))
            Assert.Equal({1800D, "Kasikorn"}, {CDec(mRows.Rows(0)("Recvmoney")), mRows.Rows(0)("Bankname")})
            Dim mLog = ui.Rows("Select Eventdata || ' ' || Refdoc || ' ' || Formname || ' ' || Usercode As Line From Programlog Order By rowid")
            ' Each log line joins event, document, form and user, ordered by rowid so it follows
            ' insert order: two adds, the edit, then the delete, all by ADMIN.
            Assert.Equal({"A IN000042 Frm_inmoney ADMIN", "A IN000043 Frm_inmoney ADMIN", "E IN000042 Frm_inmoney ADMIN", "D IN000043 Frm_inmoney ADMIN"}, Ui.Column(mLog, "Line"))
            ' Every action asked a question first and no ui.Answer was queued, so each
            ' confirmation counted as accepted.
            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "ต้องการลบข้อมูลนี้หรือไม่ ?"}, ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Save_and_delete_refuse_what_their_checks_catch()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            AddDeposit(ui, "D9", "2026-12-10", "KB01", 500, "")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            Dim mAmount = Ui.Find(Of CalcEdit)(mForm, "TxtRecvmoney")
            ' F2 is the save key and F3 the delete key. The save checks run in the order number,
            ' bank, amount, so each step supplies just the value the previous refusal asked for.
            Ui.Type(mForm, "TxtBankcode", "KB01")
            mAmount.Value = 300
            Ui.Key(mForm, Keys.F2)                   ' no document number
            Ui.Type(mForm, "TxtDocno", "D1")
            Ui.Type(mForm, "TxtBankcode", "")
            Ui.Key(mForm, Keys.F2)                   ' no bank
            Ui.Type(mForm, "TxtBankcode", "KB01")
            mAmount.Value = 0
            Ui.Key(mForm, Keys.F2)                   ' no amount
            mAmount.Value = 300
            ' BtnAutorun fills a number from the counter, but answering No means nothing is saved
            ' and the counter stays at 0.
            Ui.Click(mForm, "BtnAutorun")
            ui.Answer(DialogResult.No)
            Ui.Key(mForm, Keys.F2)                   ' answered No
            Ui.Type(mForm, "TxtDocno", "D9")
            ' Leaving TxtDocno loads D9, so the F2 below is an edit. Clearing its bank makes that
            ' edit refuse before any confirmation.
            Ui.Leave(mForm, "TxtDocno")
            Ui.Type(mForm, "TxtBankcode", "")
            Ui.Key(mForm, Keys.F2)                   ' an edit without a bank
            ui.Answer(DialogResult.No)
            Ui.Key(mForm, Keys.F3)                   ' delete answered No
            ' The delete of NONE asks its confirmation first and only then reports the row
            ' missing, which is why the last two messages come in that order.
            Ui.Type(mForm, "TxtDocno", "NONE")
            Ui.Key(mForm, Keys.F3)                   ' delete of an unknown number

            Assert.Equal({"ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ",
                          "ไม่มีการป้อนจำนวนเงิน โปรดตรวจสอบ ! ", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?",
                          "ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "ต้องการลบข้อมูลนี้หรือไม่ ?",
                          "ต้องการลบข้อมูลนี้หรือไม่ ?", "ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! "}, ui.Messages)
            Dim mRows = ui.Rows("Select * From Maindata")
            ' D9 keeps its original amount and bank, so the refused edit changed nothing.
            Assert.Equal({"D9"}, Ui.Column(mRows, "Docno"))
            Assert.Equal({500D, "KB01"}, {CDec(mRows.Rows(0)("Recvmoney")), mRows.Rows(0)("Bankcode")})
            Assert.Equal(0L, ui.Rows("Select Maindatadocrun From Docno").Rows(0)(0))
            ' Refused and declined actions write no Programlog rows.
            Assert.Empty(ui.Rows("Select * From Programlog").Rows)
        End Using
    End Sub

    <Fact>
    Public Sub Find_by_leaving_the_number_and_by_Seek_on_date_number_bank_and_description()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            AddDeposit(ui, "D1", "2026-12-10", "KB01", 500, "ค่าบริการ")
            AddDeposit(ui, "D2", "2026-12-11", "SC01", 700, "ดอกเบี้ย")
            AddDeposit(ui, "D3", "2026-12-20", "KB01", 900, "ค่าเช่า")
            ' P2 is a payment that shares D1's day and D3's description. No search result below
            ' may contain it.
            ui.Exec("Insert Into Maindata (Docno,Days,Chktype,Bankcode,Accdes) Values ('P2','2026-12-10','2','KB01','ค่าเช่า')")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            Ui.Type(mForm, "TxtDocno", "D2")
            ' Leaving TxtDocno loads D2 and also copies its bank into TxtSeekBankcode, the search
            ' tab's bank field.
            Ui.Leave(mForm, "TxtDocno")
            Assert.Equal({"SC01", "Siam Commercial", "ดอกเบี้ย", "SC01"},
                         {"TxtBankcode", "TxtBankname", "TxtAccdes", "TxtSeekBankcode"}.Select(Function(n) Ui.Find(Of Control)(mForm, n).Text))
            Assert.Equal(#12/11/2026#, Ui.Find(Of DateEdit)(mForm, "TxtDays").DateTime)

            ' The handler for Frm_seekinmoney is set up first. The later click on BtnSeekdoc is
            ' what opens that dialog, and the handler drives it.
            ui.InDialog(Of Frm_seekinmoney)(
                Sub(f)
                    Ui.Find(Of DateEdit)(f, "TxtBeginday").DateTime = #12/10/2026#
                    Ui.Find(Of DateEdit)(f, "TxtEndday").DateTime = #12/11/2026#
                    ' mSeek selects a search mode, types the text, runs the search and returns the
                    ' grid's Docno column.
                    Dim mSeek = Function(radio As String, text As String)
                                    Ui.Find(Of RadioButton)(f, radio).PerformClick()
                                    Ui.Type(f, "TxtSeek", text)
                                    Ui.Click(f, "BtnSeek")
                                    Return Ui.Column(Ui.GridRows(f), "Docno")
                                End Function
                    ' The first mode, with empty text, applies the 10 to 11 December range, so D3
                    ' (20 December) is left out.
                    Assert.Equal({"D1", "D2"}, mSeek("RadioButton1", ""))
                    Assert.Equal({"D2"}, mSeek("RadioButton2", "2"))
                    ' The bank and description modes return D3 although it lies outside the range,
                    ' so those modes do not apply the dates. P2 is still excluded as a payment.
                    Assert.Equal({"D1", "D3"}, mSeek("RadioButton3", "KB"))
                    Assert.Equal({"D3"}, mSeek("RadioButton4", "เช่า"))
                    ' Row 0 of the last search is D3, which the form shows after BtnSeekdoc.
                    Ui.DoubleClickRow(f, 0)
                End Sub)
            Ui.Click(mForm, "BtnSeekdoc")
            Assert.Equal({"D3", "KB01", "Kasikorn", "ค่าเช่า"},
                         {"TxtDocno", "TxtBankcode", "TxtBankname", "TxtAccdes"}.Select(Function(n) Ui.Find(Of Control)(mForm, n).Text))
            Assert.Equal(900D, Ui.Find(Of CalcEdit)(mForm, "TxtRecvmoney").Value)
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Bank_lookup_and_income_account_lookup_fill_the_form()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            ' The third Acccode value is the type: '1' for 4001 and 4002, '2' for 5001. The income
            ' form's lookup lists only the type-'1' codes.
            ui.Exec("Insert Into Acccode Values ('4001','ดอกเบี้ยรับ','1'),('4002','ค่าบริการรับ','1'),('5001','ค่าน้ำ','2')")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            ui.InDialog(Of Frm_seekbankcode)(
                Sub(f)
                    ' Lowercase siam still finds Siam Commercial, so the bank search does not
                    ' depend on case.
                    Ui.Type(f, "TxtSeek", "siam")
                    Ui.Click(f, "BtnSeek")
                    Ui.DoubleClickRow(f, 0)
                End Sub)
            Ui.Click(mForm, "BtnSeekbank")
            ui.InDialog(Of Frm_seekacccode)(
                Sub(f)
                    Ui.Click(f, "BtnSeek")
                    Assert.Equal({"4001", "4002"}, Ui.Column(Ui.GridRows(f), "Acccode"))
                    ' Row 1 is 4002, whose name and type land in TxtAccdes and TxtAcctype.
                    Ui.DoubleClickRow(f, 1)
                End Sub)
            Ui.Click(mForm, "BtnSeekacc")
            Assert.Equal({"SC01", "Siam Commercial", "222-2-22222-2", "SC01", "4002", "ค่าบริการรับ", "1"},
                         {"TxtBankcode", "TxtBankname", "TxtBankaccno", "TxtSeekBankcode", "TxtAcccode", "TxtAccdes", "TxtAcctype"}.Select(Function(n) Ui.Find(Of Control)(mForm, n).Text))
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Search_tab_lists_a_date_range_of_one_bank_and_double_click_loads_a_row()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            AddDeposit(ui, "D1", "2026-12-10", "KB01", 500, "")
            AddDeposit(ui, "D2", "2026-12-11", "SC01", 700, "")
            AddDeposit(ui, "D3", "2026-12-12", "KB01", 900, "ค่าเช่า")
            AddDeposit(ui, "D4", "2026-12-20", "KB01", 300, "")
            ' P1 is a KB01 payment inside the range and must not appear among the results.
            ui.Exec("Insert Into Maindata (Docno,Days,Chktype,Bankcode) Values ('P1','2026-12-11','2','KB01')")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            Dim mTabs = Ui.Find(Of TabControl)(mForm, "TabControl")
            mTabs.SelectedTab = Ui.Find(Of TabPage)(mForm, "TabPage2")
            Ui.Find(Of DateEdit)(mForm, "TxtBeginday").DateTime = #12/10/2026#
            Ui.Find(Of DateEdit)(mForm, "TxtEndday").DateTime = #12/12/2026#
            ui.InDialog(Of Frm_seekbankcode)(
                Sub(f)
                    Ui.Type(f, "TxtSeek", "kasi")
                    Ui.Click(f, "BtnSeek")
                    Ui.DoubleClickRow(f, 0)
                End Sub)
            ' The search-tab bank lookup fills only the search fields. The entry tab's TxtBankcode
            ' stays empty.
            Ui.Click(mForm, "BtnSeeksubbank")
            Assert.Equal("Kasikorn", Ui.Find(Of TextBox)(mForm, "TxtSeekBankname").Text)
            Assert.Equal("", Ui.Find(Of TextBox)(mForm, "TxtBankcode").Text)
            Ui.Click(mForm, "BtnSeek")
            ' KB01 between 10 and 12 December keeps D1 and D3. D2 belongs to SC01, D4 is dated the
            ' 20th, and P1 is a payment.
            Assert.Equal({"D1", "D3"}, Ui.Column(Ui.GridRows(mForm), "Docno"))

            ' Double-clicking row 1 (D3) switches back to the first tab and loads the row there.
            Ui.DoubleClickRow(mForm, 1)
            Assert.Equal(0, mTabs.SelectedIndex)
            Assert.Equal({"D3", "KB01", "ค่าเช่า"}, {"TxtDocno", "TxtBankcode", "TxtAccdes"}.Select(Function(n) Ui.Find(Of Control)(mForm, n).Text))
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    ''' <summary>A deposit row with every column filled, as the form saves one.</summary>
    <Fact>
    Public Sub A_year_typed_as_shown_in_the_Buddhist_calendar_is_the_year_saved()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            Ui.Type(mForm, "TxtDocno", "D1")
            Dim mDays = Ui.Find(Of DateEdit)(mForm, "TxtDays")
            ' #3/5/2026# is 5 March 2026. The editor shows it as day/month with the Buddhist-era
            ' year 2569.
            mDays.DateTime = #3/5/2026#
            Ui.ClickAt(mDays, 55)                ' the year part
            ' Typing 2568 over the year gives 5/3/2568, which the save turns back into 2568 − 543
            ' = 2025.
            Ui.TypeKeys(mDays, "2568", Keys.Tab)
            Assert.Equal("5/3/2568", mDays.Text)
            Ui.Type(mForm, "TxtBankcode", "KB01")
            Ui.Find(Of CalcEdit)(mForm, "TxtRecvmoney").Value = 100
            Ui.Click(mForm, "ToolStripSave")
            Assert.Equal("2025-03-05", CDate(ui.Rows("Select Days From Maindata").Rows(0)(0)).ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
        End Using
    End Sub

    ''' <summary>
    ''' The insert names no columns, so its values follow Maindata's column order. The eight
    ''' placeholders take docno, days, bankcode twice (once for the Bankname subquery), days again,
    ''' accdes, amount and ADMIN, with '1' in the Chktype place marking a deposit. The subquery
    ''' yields NULL when the bank was not added first.
    ''' </summary>
    Private Shared Sub AddDeposit(ByVal ui As Ui, ByVal docno As String, ByVal days As String, ByVal bankcode As String, ByVal amount As Decimal, ByVal accdes As String)
        ui.Exec("Insert Into Maindata Values (?,?,'09:00','1',?,(Select Bankname From Bankcode Where Bankcode=?),'Silom','VelnoTro Co.','111','1','','',?,'','C','','','','4001',?,'1','','',?,0,'','','','',?)",
                docno, days, bankcode, bankcode, days, accdes, amount, "ADMIN")
    End Sub
End Class
