''' <summary>
''' Drives the payee form Frm_rcode through the Ui helper. Each test opens the form, types into its
''' text boxes, and clicks toolbar items or presses function keys. It then reads the Rcode and Docno
''' tables back with SQL and compares ui.Messages, the text of every message shown, in order.
''' ui.Answer sets the reply to the next question only, so later questions in the same test go
''' ahead. AddPayee writes rows straight into Rcode so the seek, delete, print and mail tests start
''' from known payees.
''' </summary>
Public Class RcodeTests

    <Fact>
    Public Sub Save_after_R_takes_the_next_number_from_the_numbering_row_which_counts_up()
        Using ui As New Ui
            ' Rcoderun holds the last number handed out, so with 41 stored the autorun button
            ' offers 42: the prefix RC and the number padded to six digits, giving RC000042.
            ui.Exec("Update Docno Set Rcoderef='RC', Rcoderun=41")
            Dim mForm = ui.Open(Of Frm_rcode)()
            Ui.Click(mForm, "BtnAutorun")
            Assert.Equal("RC000042", Ui.Find(Of TextBox)(mForm, "TxtRcode").Text)
            Ui.Type(mForm, "TxtRname", "Somchai Trading")
            Ui.Click(mForm, "ToolStripSave")
            ' A successful save clears the code box, so the next autorun click must fetch a new
            ' number, here RC000043.
            Assert.Equal("", Ui.Find(Of TextBox)(mForm, "TxtRcode").Text)
            Ui.Click(mForm, "BtnAutorun")
            Ui.Type(mForm, "TxtRname", "Malee Supply")
            ' F2 saves just like the toolbar item, leaving Rcoderun at 43, the last number used.
            Ui.Key(mForm, Keys.F2)

            Dim mRows = ui.Rows("Select * From Rcode Order By Rcode").Rows.Cast(Of DataRow)
            Assert.Equal({"RC000042", "RC000043"}, mRows.Select(Function(r) r("Rcode")))
            Assert.Equal({"Somchai Trading", "Malee Supply"}, mRows.Select(Function(r) r("Rname")))
            ' Assert.Equal compares with the boxed cell value, so 43L matches only when the column
            ' comes back as a 64-bit integer.
            Assert.Equal(43L, ui.Rows("Select Rcoderun From Docno").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub Save_checks_an_empty_code_and_a_No_keeps_a_typed_code_and_updates_an_existing_payee()
        Using ui As New Ui
            Dim mForm = ui.Open(Of Frm_rcode)()
            Ui.Type(mForm, "TxtRname", "No code")
            ' Saving with an empty code box stops at the first warning message and never asks the
            ' save question.
            Ui.Click(mForm, "ToolStripSave")
            Ui.Click(mForm, "BtnAutorun")
            ' The No answers only the next question, the save confirmation, so the autorun code is
            ' not stored, while the later saves below go ahead.
            ui.Answer(DialogResult.No)
            Ui.Click(mForm, "ToolStripSave")
            Assert.Equal(0, ui.Rows("Select * From Rcode").Rows.Count)

            Ui.Key(mForm, Keys.F4)
            Ui.Type(mForm, "TxtRcode", "P01")
            Ui.Type(mForm, "TxtRname", "Somchai")
            Ui.Type(mForm, "TxtRtel", "02-111-1111")
            Ui.Click(mForm, "ToolStripSave")
            Ui.Type(mForm, "TxtRcode", "P01")
            ' Leaving the code box on a code that exists loads that payee, which is why the phone
            ' typed earlier reappears.
            Ui.Leave(mForm, "TxtRcode")
            Assert.Equal("02-111-1111", Ui.Find(Of TextBox)(mForm, "TxtRtel").Text)
            Ui.Type(mForm, "TxtRname", "Somchai Trading")
            ' Saving over an existing code asks the edit question, the fourth message, instead of
            ' the save question, and updates the one row in place.
            Ui.Click(mForm, "ToolStripSave")

            Dim mRow = ui.Rows("Select * From Rcode").Rows.Cast(Of DataRow).Single()
            Assert.Equal({"P01", "Somchai Trading", "02-111-1111"}, {mRow("Rcode"), mRow("Rname"), mRow("Rtel")})
            ' Rcoderun ends at 0, so neither the autorun answered No nor the typed code P01 moved
            ' the numbering row.
            Assert.Equal(0L, ui.Rows("Select Rcoderun From Docno").Rows(0)(0))
            Assert.Equal({"ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?",
                          "ต้องการแก้ไขข้อมูลนี้หรือไม่ ?"}, ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Seek_finds_a_payee_by_name_and_fills_the_form()
        Using ui As New Ui
            AddPayee(ui, "P01", "Somchai Trading")
            AddPayee(ui, "P02", "Malee Supply")
            Dim mForm = ui.Open(Of Frm_rcode)()
            ' The dialog steps are given before the click that opens the lookup and run on the
            ' Frm_seekrcode window it shows. The lowercase search text still finds the capitalised
            ' name, and double-clicking the one remaining row returns P02 to the form.
            ui.InDialog(Of Frm_seekrcode)(
                Sub(f)
                    Assert.Equal(2, Ui.GridRows(f).Rows.Count)
                    Ui.Type(f, "TxtSeek", "malee")
                    Ui.Click(f, "BtnSeek")
                    Assert.Equal({"P02"}, Ui.GridRows(f).Rows.Cast(Of DataRow).Select(Function(r) r("Rcode")))
                    Ui.DoubleClickRow(f, 0)
                End Sub)
            Ui.Click(mForm, "BtnSeek")
            Assert.Equal("P02", Ui.Find(Of TextBox)(mForm, "TxtRcode").Text)
            Assert.Equal("Malee Supply", Ui.Find(Of TextBox)(mForm, "TxtRname").Text)
            ' The mail box shows the address AddPayee derived from the first word of the name.
            Assert.Equal("malee@example.com", Ui.Find(Of TextBox)(mForm, "TxtRmail").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Delete_removes_the_payee_and_an_unknown_code_or_a_No_deletes_nothing()
        Using ui As New Ui
            AddPayee(ui, "P01", "Somchai Trading")
            AddPayee(ui, "P02", "Malee Supply")
            Dim mForm = ui.Open(Of Frm_rcode)()
            Ui.Type(mForm, "TxtRcode", "P01")
            Ui.Leave(mForm, "TxtRcode")
            ' Deleting a loaded payee asks first and then clears the form fields.
            Ui.Click(mForm, "ToolStripDel")
            Assert.Equal("", Ui.Find(Of TextBox)(mForm, "TxtRname").Text)
            Ui.Type(mForm, "TxtRcode", "X99")
            ' F3 deletes too. For the unknown code X99 the question comes first and the not-found
            ' warning after it, the second and third messages, and nothing is removed.
            Ui.Key(mForm, Keys.F3)
            Ui.Type(mForm, "TxtRcode", "P02")
            ui.Answer(DialogResult.No)
            ' Answering No to the fourth question keeps P02.
            Ui.Click(mForm, "ToolStripDel")

            Assert.Equal({"P02"}, ui.Rows("Select * From Rcode").Rows.Cast(Of DataRow).Select(Function(r) r("Rcode")))
            Assert.Equal({"ต้องการลบข้อมูลนี้หรือไม่ ?", "ต้องการลบข้อมูลนี้หรือไม่ ?", "ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ",
                          "ต้องการลบข้อมูลนี้หรือไม่ ?"}, ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Print_and_design_show_the_payee_list_and_print_with_no_payees_says_so()
        Using ui As New Ui
            Dim mForm = ui.Open(Of Frm_rcode)()
            ' With Rcode empty, F5 shows only the no-data warning and opens no report window.
            Ui.Key(mForm, Keys.F5)
            Assert.Equal({"ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! "}, ui.Messages)
            Assert.False(Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Name = "StiReportPreview"))

            ' These rows are inserted out of order so the preview can show that the rows come back
            ' sorted by code, P01 before P02.
            AddPayee(ui, "P02", "Malee Supply")
            AddPayee(ui, "P01", "Somchai Trading")
            Ui.Click(mForm, "ToolStripPrint")
            Dim mWindow = Ui.Report("Preview")
            Assert.Contains("Rep_rcode.mrt", mWindow.Text)
            ' The report carries the company and user names as variables beside its rows.
            Assert.Contains("Companyname = " & myCompanyName, Ui.ReportText(mWindow))
            Assert.Contains("Printname = " & myUserName, Ui.ReportText(mWindow))
            Assert.Equal({"P01", "P02"}, Ui.ReportRows(mWindow, "Rcode").Rows.Cast(Of DataRow).Select(Function(r) r("Rcode")))

            Ui.Click(mForm, "ToolStripDesign")
            mWindow = Ui.Report("Designer")
            Assert.Contains("Rep_rcode.mrt", mWindow.Text)
            ' Design opens the same Rep_rcode.mrt layout in the designer, with both payee rows as
            ' data.
            Assert.Equal(2, Ui.ReportRows(mWindow, "Rcode").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Mail_and_web_hand_the_payees_addresses_to_the_system()
        Using ui As New Ui
            AddPayee(ui, "P01", "Somchai Trading")
            Dim mForm = ui.Open(Of Frm_rcode)()
            Ui.Type(mForm, "TxtRcode", "P01")
            Ui.Leave(mForm, "TxtRcode")
            ' BankcodeTests.Started returns what the button hands to the system: the mail address
            ' prefixed with mailto:, and the web address unchanged.
            Assert.Equal("mailto:somchai@example.com", BankcodeTests.Started(ui, mForm, "BtnSendmail"))
            Assert.Equal("http://www.example.com/somchai", BankcodeTests.Started(ui, mForm, "BtnWeb"))
        End Using
    End Sub

    Private Shared Sub AddPayee(ByVal ui As Ui, ByVal code As String, ByVal name As String)
        ' The first word of the name, lower-cased, becomes the mailbox name and the last part of
        ' the web address.
        Dim mWho = name.Split(" "c)(0).ToLower()
        ' The insert is positional, so it follows the column order of Rcode. The four markers take
        ' the code, the name, the derived mail and the derived web address, and the literals fill
        ' the other columns with fixed text.
        ui.Exec("Insert Into Rcode Values (?,'คุณ',?,'Silom','Bangkok','02-000-0000','','081-000-0000',?,?,'')",
                code, name, mWho & "@example.com", "http://www.example.com/" & mWho)
    End Sub
End Class
