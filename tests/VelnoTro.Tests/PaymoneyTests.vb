Imports System.IO
Imports DevExpress.XtraEditors

Public Class PaymoneyTests

    <Fact>
    Public Sub Save_edit_and_delete_a_payment_through_the_lookups_with_log_rows()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            ui.Exec("Insert Into Rcode (Rcode,Rtitle,Rname) Values ('R01','Mr.','Somchai'),('R02','Ms.','Suda')")
            ui.Exec("Insert Into Acccode Values ('4100','Sales','1'),('5100','Rent','2'),('5200','Water','2')")
            ' With prefix PY and counter 4, BtnAutorun proposes PY + RunDigit(5) = PY000005.
            ui.Exec("Update Docno Set Maindatadocref='PY', Maindatadocrun=4")
            Dim f = ui.Open(Of Frm_paymoney)()
            Ui.Click(f, "BtnAutorun")
            Assert.Equal("PY000005", Txt(f, "TxtDocno"))
            ' Each lookup handler is registered before the button that opens its dialog. Pick
            ' searches and takes the first row.
            ui.InDialog(Of Frm_seekbankcode)(Sub(d) Pick(d, "siam"))
            Ui.Click(f, "BtnSeekbank")
            ui.InDialog(Of Frm_seekrcode)(Sub(d) Pick(d, "suda"))
            Ui.Click(f, "BtnSeekrcode")
            ' The payment form's account lookup lists only the type-'2' codes 5100 and 5200,
            ' leaving out the income code 4100. Row 1 is 5200.
            ui.InDialog(Of Frm_seekacccode)(
                Sub(d)
                    Assert.Equal({"5100", "5200"}, Ui.Column(Ui.GridRows(d), "Acccode"))
                    Ui.DoubleClickRow(d, 1)
                End Sub)
            Ui.Click(f, "BtnSeekacc")
            Assert.Equal({"SC01", "Siam Commercial", "Suda", "Water"}, {Txt(f, "TxtBankcode"), Txt(f, "TxtBankname"), Txt(f, "TxtRname"), Txt(f, "TxtAccdes")})
            Ui.Find(Of CalcEdit)(f, "TxtPaymoney").Value = 1500
            Ui.Click(f, "ToolStripSave")

            ' The saved row takes Chktype '2' as a payment, the account number of the chosen bank,
            ' and the code and title of the chosen payee.
            Dim mRow = ui.Rows("Select * From Maindata").Rows.Cast(Of DataRow).Single()
            Assert.Equal({"PY000005", "2", "SC01", "222-2-22222-2", "R02", "Ms.", "5200", "2"},
                         {mRow("Docno"), mRow("Chktype"), mRow("Bankcode"), mRow("Bankaccno"), mRow("Rcode"), mRow("Rtitle"), mRow("Acccode"), mRow("Acctype")})
            Assert.Equal(1500D, CDec(mRow("Paymoney")))
            ' The counter moved from 4 to 5 because this save used the autorun number.
            Assert.Equal(5L, ui.Rows("Select Maindatadocrun From Docno").Rows(0)(0))
            Assert.Equal("", Txt(f, "TxtDocno"))

            ' The only payment is row 0 of Frm_seekpaymoney, and BtnSeekdoc loads it back into the
            ' cleared form.
            ui.InDialog(Of Frm_seekpaymoney)(Sub(d) Ui.DoubleClickRow(d, 0))
            Ui.Click(f, "BtnSeekdoc")
            Assert.Equal({"PY000005", "Suda"}, {Txt(f, "TxtDocno"), Txt(f, "TxtRname")})
            Ui.Find(Of CalcEdit)(f, "TxtPaymoney").Value = 1750
            Ui.Key(f, Keys.F2)
            Dim mEdited = ui.Rows("Select * From Maindata").Rows.Cast(Of DataRow).Single()
            Assert.Equal(1750D, CDec(mEdited("Paymoney")))
            ' Copying the old amount into the edited row lets one ItemArray comparison show that
            ' the edit changed Paymoney alone.
            mEdited("Paymoney") = mRow("Paymoney")
            Assert.Equal(mRow.ItemArray, mEdited.ItemArray)     ' every other column kept

            Ui.Type(f, "TxtDocno", "PY000005")
            Ui.Key(f, Keys.F3)
            Assert.Equal(0, ui.Rows("Select * From Maindata").Rows.Count)
            Dim mLog = ui.Rows("Select * From Programlog")
            ' Add, edit and delete each wrote one log row, in that order, with the same document,
            ' form and user.
            Assert.Equal({"A", "E", "D"}, Ui.Column(mLog, "Eventdata"))
            Assert.All(mLog.Rows.Cast(Of DataRow), Sub(r) Assert.Equal({"PY000005", "Frm_paymoney", "ADMIN"}, {r("Refdoc"), r("Formname"), r("Usercode")}))
            ' Every message was a confirmation ending in ?, so no refusal was raised.
            Assert.Empty(ui.Messages.Where(Function(m) Not m.EndsWith("?")))
        End Using
    End Sub

    <Fact>
    Public Sub Save_and_delete_refuse_what_they_should()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            AddPayment(ui, "P1", "2026-12-10", "KB01", 900)
            ui.Exec("Update Docno Set Maindatadocref='PY', Maindatadocrun=4")
            Dim f = ui.Open(Of Frm_paymoney)()
            Ui.Type(f, "TxtBankcode", "KB01")
            Ui.Find(Of CalcEdit)(f, "TxtPaymoney").Value = 300
            Ui.Click(f, "ToolStripSave")                      ' no document number
            ' BtnAutorun fills a number, but answering No means no save, so the counter stays at
            ' 4.
            Ui.Click(f, "BtnAutorun")
            ui.Answer(DialogResult.No)
            Ui.Click(f, "ToolStripSave")                      ' answered No
            Assert.Equal({"ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, ui.Messages)
            Assert.Equal({"P1"}, Ui.Column(ui.Rows("Select Docno From Maindata"), "Docno"))
            Assert.Equal(4L, ui.Rows("Select Maindatadocrun From Docno").Rows(0)(0))

            ' ToolStripClear empties the form before a number is typed by hand.
            Ui.Click(f, "ToolStripClear")
            Ui.Type(f, "TxtDocno", "X1")                      ' typed, not numbered: the counter stays
            Ui.Type(f, "TxtBankcode", "KB01")
            Ui.Find(Of CalcEdit)(f, "TxtPaymoney").Value = 300
            Ui.Click(f, "ToolStripSave")
            Assert.Equal({"P1", "X1"}, Ui.Column(ui.Rows("Select Docno From Maindata Order By Docno"), "Docno"))
            Assert.Equal(4L, ui.Rows("Select Maindatadocrun From Docno").Rows(0)(0))

            ' Clearing the captured messages makes the indexes below count from this delete
            ' onward.
            ui.Messages.Clear()
            Ui.Type(f, "TxtDocno", "P9")
            Ui.Click(f, "ToolStripDel")                       ' unknown document
            Ui.Type(f, "TxtDocno", "P1")
            ui.Answer(DialogResult.No)
            Ui.Click(f, "ToolStripDel")                       ' answered No
            ' As in the income tests, a delete asks its confirmation before finding that P9 is
            ' missing, so the not-found text comes second.
            Assert.Equal("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", ui.Messages(1))
            Assert.Equal({"P1", "X1"}, Ui.Column(ui.Rows("Select Docno From Maindata Order By Docno"), "Docno"))
            ' Only the X1 add was logged. The refused and declined deletes wrote nothing.
            Assert.Equal({"A"}, Ui.Column(ui.Rows("Select Eventdata From Programlog"), "Eventdata"))
        End Using
    End Sub

    <Fact>
    Public Sub Search_tab_lists_a_banks_payments_of_a_date_range_and_double_click_loads_one()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            ' P2 is inserted before P1, yet the result lists P1 first, so the grid does not follow
            ' insert order.
            AddPayment(ui, "P2", "2026-12-12", "KB01", 200)
            AddPayment(ui, "P1", "2026-12-10", "KB01", 100)
            AddPayment(ui, "P3", "2026-12-11", "SC01", 300)
            AddPayment(ui, "P4", "2026-12-20", "KB01", 400)
            ' D1 passes Chktype '1', a deposit, and is dropped from the payment search although it
            ' matches the bank and the dates.
            AddPayment(ui, "D1", "2026-12-11", "KB01", 500, "1")
            Dim f = ui.Open(Of Frm_paymoney)()
            Ui.Find(Of TabControl)(f, "TabControl").SelectedIndex = 1
            Ui.Find(Of DateEdit)(f, "TxtBeginday").DateTime = #12/10/2026#
            Ui.Find(Of DateEdit)(f, "TxtEndday").DateTime = #12/12/2026#
            ui.InDialog(Of Frm_seekbankcode)(Sub(d) Pick(d, "kasi"))
            Ui.Click(f, "BtnSeeksubbank")
            ' The search-tab bank lookup fills TxtSeekBankcode and TxtSeekBankname but leaves the
            ' entry field TxtBankcode empty.
            Assert.Equal({"KB01", "Kasikorn", ""}, {Txt(f, "TxtSeekBankcode"), Txt(f, "TxtSeekBankname"), Txt(f, "TxtBankcode")})
            Ui.Click(f, "BtnSeek")
            ' Among the KB01 rows, P4 falls outside 10 to 12 December. P3 is left out because it
            ' belongs to SC01.
            Assert.Equal({"P1", "P2"}, Ui.Column(Ui.GridRows(f), "Docno"))
            ' Row 1 is P2. Double-clicking returns to the first tab with AddPayment's fixed payee
            ' Somchai.
            Ui.DoubleClickRow(f, 1)
            Assert.Equal(0, Ui.Find(Of TabControl)(f, "TabControl").SelectedIndex)
            Assert.Equal({"P2", "KB01", "Somchai"}, {Txt(f, "TxtDocno"), Txt(f, "TxtBankcode"), Txt(f, "TxtRname")})
            Assert.Equal(200D, Ui.Find(Of CalcEdit)(f, "TxtPaymoney").Value)
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Print_shows_the_days_payments_and_design_all_payments()
        Using ui As New Ui
            AddPayment(ui, "P1", "2026-12-10", "KB01", 100)
            AddPayment(ui, "P2", "2026-12-11", "KB01", 200)
            AddPayment(ui, "D1", "2026-12-10", "KB01", 500, "1")
            Dim f = ui.Open(Of Frm_paymoney)()
            ' Only P1 is a payment dated 10 December. D1 shares the day but is a deposit.
            Ui.Find(Of DateEdit)(f, "TxtDays").DateTime = #12/10/2026#
            Ui.Click(f, "ToolStripPrint")
            Dim mWindow = Ui.Report("Preview")
            Assert.Contains("Rep_paymoneybyday.mrt", mWindow.Text)
            ' Joining with Environment.NewLine requires the three variables to appear as
            ' consecutive lines in this order, the date with the Buddhist year 2569.
            Assert.Contains(String.Join(Environment.NewLine, {"Companyname = " & myCompanyName, "Printname = " & myUserName,
                                                             "ShowCondition = ประจำวันที่ : 10/12/2569"}), Ui.ReportText(mWindow))
            Assert.Equal({"P1"}, Ui.Column(Ui.ReportRows(mWindow, "Maindata"), "Docno"))

            ' F6 opens the designer, which lists every payment regardless of TxtDays but still
            ' leaves out the deposit D1.
            Ui.Key(f, Keys.F6)
            mWindow = Ui.Report("Designer")
            Assert.Contains("Rep_paymoneybyday.mrt", mWindow.Text)
            Assert.Equal({"P1", "P2"}, Ui.Column(Ui.ReportRows(mWindow, "Maindata"), "Docno"))
            ' Print logged P and design logged S.
            Assert.Equal({"P", "S"}, Ui.Column(ui.Rows("Select Eventdata From Programlog"), "Eventdata"))

            Ui.Find(Of DateEdit)(f, "TxtDays").DateTime = #12/12/2026#
            ' F5 prints. With nothing dated 12 December it only shows the no-data message.
            Ui.Key(f, Keys.F5)
            Assert.Equal({"ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! "}, ui.Messages)
            ' The single preview still open is the one from the first print. The empty print added
            ' neither a window nor a log row.
            Assert.Equal(1, Application.OpenForms.Cast(Of Form).Count(Function(w) w.Name = "StiReportPreview"))
            Assert.Equal(2, ui.Rows("Select * From Programlog").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Print_cheque_in_Thai_shows_the_banks_layout_with_words_Buddhist_date_and_AC_payee_only()
        Using ui As New Ui
            ' ChequeLayout copies a report into CF-KB01.mrt and passes its path to AddBank, giving
            ' KB01 a cheque layout. The report window title below names that file.
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1", ChequeLayout())
            ui.Exec("Insert Into Rcode (Rcode,Rtitle,Rname) Values ('R01','Mr.','Somchai')")
            Dim f = ui.Open(Of Frm_paymoney)()
            Ui.Type(f, "TxtBankcode", "KB01")
            ' Leaving TxtBankcode and TxtRcode looks both codes up, which fills the account number
            ' and the payee title and name read back from the report row.
            Ui.Leave(f, "TxtBankcode")
            Ui.Type(f, "TxtRcode", "R01")
            Ui.Leave(f, "TxtRcode")
            Ui.Type(f, "TxtChequeno", "CH-77")
            Ui.Find(Of CalcEdit)(f, "TxtPaymoney").Value = 25900.75D
            Ui.Find(Of DateEdit)(f, "TxtChequeday").DateTime = #3/5/2026#
            Ui.Find(Of CheckBox)(f, "CheckBoxAcpayeeonly").Checked = True
            Ui.Find(Of CheckBox)(f, "CheckBoxAddline").Checked = True
            ' Saving and reloading makes the cheque print from the stored row. The untouched print
            ' type is saved as TH.
            SaveAndLoadAgain(f)
            Assert.Equal("TH", ui.Rows("Select Printtype From Maindata").Rows(0)(0))
            Ui.Click(f, "BtnPrintcheque")

            Dim mWindow = Ui.Report("Preview")
            Assert.Contains("CF-KB01.mrt", mWindow.Text)
            Dim mText = Ui.ReportText(mWindow)
            ' In TH mode the amount 25,900.75 is read by ThaiBaht and wrapped in parentheses.
            Assert.Contains("Baht = ( สองหมื่นห้าพันเก้าร้อยบาทเจ็ดสิบห้าสตางค์ )", mText)
            ' The date boxes hold 05 03 2569: 5 March 2026 with the Buddhist year 2026 + 543.
            Assert.Contains(DateBoxes("05032569"), mText)
            Dim mRow = Ui.ReportRows(mWindow, "Maindata").Rows.Cast(Of DataRow).Single()
            ' Part1 is the amount with thousands separators between equals signs. The ticked boxes
            ' become Y, and the Bankname column carries the aconly.bmp image path rather than a
            ' bank name.
            Assert.Equal({"Mr.", "Somchai", "CH-77", "111-1-11111-1", "= 25,900.75 =", "Y", "Y", myDesignPath & "\aconly.bmp"},
                         {mRow("Rtitle"), mRow("Rname"), mRow("Chequeno"), mRow("Bankaccno"), mRow("Part1"), mRow("Acpayeeonly"), mRow("Addline"), mRow("Bankname")})
            Assert.Equal(25900.75D, mRow("Paymoney"))
            ' The save confirmation is the only message, so printing the cheque asks nothing.
            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Print_cheque_in_English_of_a_payment_loaded_again_in_design_mode_opens_the_designer_with_a_Christian_date()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1", ChequeLayout())
            Dim f = ui.Open(Of Frm_paymoney)()
            Ui.Type(f, "TxtBankcode", "KB01")
            Ui.Find(Of CalcEdit)(f, "TxtPaymoney").Value = 25900.75D
            Ui.Find(Of DateEdit)(f, "TxtChequeday").DateTime = #12/25/2026#
            ' Index 1 of ComboPrinttype is EN. The save clears the combo to TH, so EN after the
            ' reload comes from the stored row.
            Ui.Find(Of ComboBox)(f, "ComboPrinttype").SelectedIndex = 1
            SaveAndLoadAgain(f)
            Assert.Equal("EN", Txt(f, "ComboPrinttype"))
            ' With CheckBoxDesign ticked, BtnPrintcheque opens the designer rather than a preview.
            Ui.Find(Of CheckBox)(f, "CheckBoxDesign").Checked = True
            Ui.Click(f, "BtnPrintcheque")

            Dim mWindow = Ui.Report("Designer")
            Assert.Contains("CF-KB01.mrt", mWindow.Text)
            Dim mText = Ui.ReportText(mWindow)
            ' EN reads the amount with EngBaht, and the date boxes keep the Christian year, 25 12
            ' 2026.
            Assert.Contains("Baht = ( Twenty Five Thousand Nine Hundred Baht Seventy Five Satang )", mText)
            Assert.Contains(DateBoxes("25122026"), mText)
            Dim mRow = Ui.ReportRows(mWindow, "Maindata").Rows.Cast(Of DataRow).Single()
            ' Unticked boxes give N, and the image path switches to blank.bmp.
            Assert.Equal({"N", "N", myDesignPath & "\blank.bmp"}, {mRow("Acpayeeonly"), mRow("Addline"), mRow("Bankname")})
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(w) w.Name = "StiReportPreview")
        End Using
    End Sub

    <Fact>
    Public Sub Print_cheque_needs_a_bank_code_and_a_bank_with_a_layout()
        Using ui As New Ui
            ui.AddBank("KB02", "Krungthai", "333-3-33333-3")
            Dim f = ui.Open(Of Frm_paymoney)()
            Ui.Find(Of CalcEdit)(f, "TxtPaymoney").Value = 100
            ' A lone space counts as no bank code.
            Ui.Type(f, "TxtBankcode", " ")
            Ui.Click(f, "BtnPrintcheque")
            Ui.Type(f, "TxtBankcode", "KB02")
            ' KB02 exists but was added without a layout, so it gets the no-form message, the same
            ' one the unknown code ZZ gets.
            Ui.Click(f, "BtnPrintcheque")
            Ui.Type(f, "TxtBankcode", "ZZ")
            Ui.Click(f, "BtnPrintcheque")
            Assert.Equal({"ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "ไม่พบฟอร์มการพิมพ์เช็ค โปรดตรวจสอบ ! ", "ไม่พบฟอร์มการพิมพ์เช็ค โปรดตรวจสอบ ! "}, ui.Messages)
            ' None of the three attempts opened a report window of either kind.
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(w) w.Name.StartsWith("StiReport"))
        End Using
    End Sub

    ''' <summary>Saves the payment on the form as X1, which clears the form, and loads it again by its number.</summary>
    Private Shared Sub SaveAndLoadAgain(ByVal form As Form)
        Ui.Type(form, "TxtDocno", "X1")
        Ui.Click(form, "ToolStripSave")
        ' The clear after saving resets the print type to TH, so any other value seen later was
        ' read from the saved row.
        Assert.Equal({"", "TH"}, {Txt(form, "TxtDocno"), Txt(form, "ComboPrinttype")})
        Ui.Type(form, "TxtDocno", "X1")
        ' Leaving the number box loads X1 back into the form.
        Ui.Leave(form, "TxtDocno")
    End Sub

    ''' <summary>A payment row with every column filled, as the form saves it.</summary>
    Private Shared Sub AddPayment(ByVal ui As Ui, ByVal docno As String, ByVal day As String, ByVal bank As String,
                                  ByVal amount As Decimal, Optional ByVal chktype As String = "2")
        ' The values follow Maindata's column order, as in AddDeposit. The six placeholders take
        ' docno, day, chktype, bank, day again and amount. The bank name is always Kasikorn and
        ' the payee always R01 Mr. Somchai, whatever bank is passed.
        ui.Exec("Insert Into Maindata Values (?,?,'09:00',?,?,'Kasikorn','Silom','VelnoTro Co.','111-1-11111-1','2','',''," &
                "?,'CH1','C','R01','Mr.','Somchai','5100','Rent','2','Rent','',0,?,'N','N','','TH','ADMIN')",
                docno, day, chktype, bank, day, amount)
    End Sub

    ''' <summary>A copy of temp.mrt in the design folder, as a bank's cheque layout.</summary>
    Private Shared Function ChequeLayout() As String
        ' File.Copy without the overwrite flag throws when CF-KB01.mrt already exists in the
        ' design folder.
        Dim mPath = Path.Combine(myDesignPath, "CF-KB01.mrt")
        File.Copy(Path.Combine(myDesignPath, "temp.mrt"), mPath)
        Return mPath
    End Function

    ''' <summary>The variables D1 D2 M1 M2 Y1..Y4 as the report window lists them, from eight digits.</summary>
    Private Shared Function DateBoxes(ByVal digits As String) As String
        Dim mNames = {"D1", "D2", "M1", "M2", "Y1", "Y2", "Y3", "Y4"}
        ' Each name takes the digit at its own index, so 05032569 gives D1 = 0, D2 = 5, M1 = 0, M2
        ' = 3 and Y1 to Y4 = 2, 5, 6, 9, one per line.
        Return String.Join(Environment.NewLine, mNames.Select(Function(n, i) n & " = " & digits(i)))
    End Function

    ''' <summary>Searches a lookup dialog for the text and double-clicks the first row.</summary>
    Private Shared Sub Pick(ByVal dialog As Form, ByVal text As String)
        ' The search text matches regardless of case, as the lowercase siam, suda and kasi show.
        Ui.Type(dialog, "TxtSeek", text)
        Ui.Click(dialog, "BtnSeek")
        Ui.DoubleClickRow(dialog, 0)
    End Sub

    Private Shared Function Txt(ByVal form As Form, ByVal name As String) As String
        ' Reads the Text of any named control, including the item a ComboBox shows, such as TH or
        ' EN.
        Return Ui.Find(Of Control)(form, name).Text
    End Function
End Class
