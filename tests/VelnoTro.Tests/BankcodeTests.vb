Imports System.IO

Public Class BankcodeTests

    <Fact>
    Public Sub Seek_finds_a_bank_by_name_and_fills_the_form()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            Dim mForm = ui.Open(Of Frm_bankcode)()
            ' The seek is expected to match "siam" against "Siam Commercial" regardless of case
            ' and to list only SC01. Double-clicking the first row picks it, after which the main
            ' form is expected to show that bank's code and account number.
            ui.InDialog(Of Frm_seekbankcode)(
                Sub(f)
                    Ui.Type(f, "TxtSeek", "siam")
                    Ui.Click(f, "BtnSeek")
                    Assert.Equal({"SC01"}, Ui.GridRows(f).Rows.Cast(Of DataRow).Select(Function(r) r("Bankcode")))
                    Ui.DoubleClickRow(f, 0)
                End Sub)
            Ui.Click(mForm, "BtnSeek")
            Assert.Equal("SC01", Ui.Find(Of TextBox)(mForm, "TxtBankcode").Text)
            Assert.Equal("222-2-22222-2", Ui.Find(Of TextBox)(mForm, "TxtBankaccno").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Save_adds_banks_with_their_cheque_layouts_and_updates_one_found_by_leaving_the_code()
        Using ui As New Ui
            Dim mForm = ui.Open(Of Frm_bankcode)()
            Ui.Type(mForm, "TxtBankcode", "KB01")
            Ui.Type(mForm, "TxtBankname", "Kasikorn")
            Ui.Type(mForm, "TxtBankaccno", "111-1-11111-1")
            Ui.Click(mForm, "ToolStripSave")
            ' After a new code is saved, the code box is expected to be cleared for the next
            ' entry.
            Assert.Equal("", Ui.Find(Of TextBox)(mForm, "TxtBankcode").Text)
            Ui.Type(mForm, "TxtBankcode", "SC01")
            Ui.Type(mForm, "TxtBankname", "Siam Commercial")
            ' F2 is expected to save as well. SC01 was given no account number, so its stored
            ' Bankaccno is asserted as "" below.
            Ui.Key(mForm, Keys.F2)

            Ui.Type(mForm, "TxtBankcode", "KB01")
            ' Leaving the code box loads the existing KB01 into the form. The save then updates it
            ' rather than adding a row, so the third message differs from the first two.
            Ui.Leave(mForm, "TxtBankcode")
            Assert.Equal("111-1-11111-1", Ui.Find(Of TextBox)(mForm, "TxtBankaccno").Text)
            Ui.Type(mForm, "TxtBankname", "Kasikorn Thai")
            Ui.Click(mForm, "ToolStripSave")

            Dim mRows = ui.Rows("Select * From Bankcode Order By Bankcode").Rows.Cast(Of DataRow)
            Assert.Equal({"KB01", "SC01"}, mRows.Select(Function(r) r("Bankcode")))
            Assert.Equal({"Kasikorn Thai", "Siam Commercial"}, mRows.Select(Function(r) r("Bankname")))
            Assert.Equal({"111-1-11111-1", ""}, mRows.Select(Function(r) r("Bankaccno")))
            ' Expected rows come sorted by Bankcode. Filepath joins the folder and CF-<code>.mrt
            ' with a backslash, while the file checks use Path.Combine.
            Assert.Equal({ui.Folder & "\CF-KB01.mrt", ui.Folder & "\CF-SC01.mrt"}, mRows.Select(Function(r) r("Filepath")))
            Assert.True(File.Exists(Path.Combine(ui.Folder, "CF-KB01.mrt")))
            Assert.True(File.Exists(Path.Combine(ui.Folder, "CF-SC01.mrt")))
            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการแก้ไขข้อมูลนี้หรือไม่ ?"}, ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Save_skips_an_empty_code_and_a_No_and_keeps_a_layout_already_there()
        Using ui As New Ui
            ' A layout file already present for KB03 must survive the save, and the last message
            ' is the one expected when the form already exists.
            File.WriteAllText(Path.Combine(ui.Folder, "CF-KB03.mrt"), "mine")
            Dim mForm = ui.Open(Of Frm_bankcode)()
            Ui.Type(mForm, "TxtBankname", "No code")
            ' With no code, saving shows no message and stores nothing.
            Ui.Click(mForm, "ToolStripSave")
            Assert.Empty(ui.Messages)

            Ui.Type(mForm, "TxtBankcode", "KB02")
            ' With No as the answer to the confirmation, neither a row nor a layout file is
            ' written.
            ui.Answer(DialogResult.No)
            Ui.Click(mForm, "ToolStripSave")
            Assert.False(File.Exists(Path.Combine(ui.Folder, "CF-KB02.mrt")))
            Assert.Equal(0, ui.Rows("Select * From Bankcode").Rows.Count)

            Ui.Type(mForm, "TxtBankcode", "KB03")
            Ui.Type(mForm, "TxtFilepath", "")
            Ui.Click(mForm, "ToolStripSave")
            Assert.Equal({"KB03"}, ui.Rows("Select * From Bankcode").Rows.Cast(Of DataRow).Select(Function(r) r("Bankcode")))
            Assert.Equal("mine", File.ReadAllText(Path.Combine(ui.Folder, "CF-KB03.mrt")))
            Assert.Equal("แบบฟอร์มนี้มีอยู่แล้ว โปรดตรวจสอบ ! ", ui.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Delete_removes_the_bank_and_an_unknown_code_or_a_No_deletes_nothing()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            Dim mForm = ui.Open(Of Frm_bankcode)()
            Ui.Type(mForm, "TxtBankcode", "KB01")
            Ui.Leave(mForm, "TxtBankcode")
            ' Deleting a bank loaded by leaving the code box clears the name field.
            Ui.Click(mForm, "ToolStripDel")
            Assert.Equal("", Ui.Find(Of TextBox)(mForm, "TxtBankname").Text)
            Ui.Type(mForm, "TxtBankcode", "XX99")
            ' F3 on the unknown XX99 still asks first, then gives the not-found message. SC01
            ' survives the No answer, so it is the only row left.
            Ui.Key(mForm, Keys.F3)
            Ui.Type(mForm, "TxtBankcode", "SC01")
            ui.Answer(DialogResult.No)
            Ui.Click(mForm, "ToolStripDel")

            Assert.Equal({"SC01"}, ui.Rows("Select * From Bankcode").Rows.Cast(Of DataRow).Select(Function(r) r("Bankcode")))
            Assert.Equal({"ต้องการลบข้อมูลนี้หรือไม่ ?", "ต้องการลบข้อมูลนี้หรือไม่ ?", "ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ",
                          "ต้องการลบข้อมูลนี้หรือไม่ ?"}, ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Print_and_design_show_the_bank_list_and_print_with_no_banks_says_so()
        Using ui As New Ui
            Dim mForm = ui.Open(Of Frm_bankcode)()
            ' With no banks, printing gives only the no-data message and no preview window opens.
            Ui.Click(mForm, "ToolStripPrint")
            Assert.Equal({"ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! "}, ui.Messages)
            Assert.False(Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Name = "StiReportPreview"))

            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            Ui.Click(mForm, "ToolStripPrint")
            ' The report window's title carries the layout file name, and its variables box lists
            ' Companyname and Printname. The banks were added as SC01 then KB01 but come out as
            ' KB01, SC01, so the printed list is ordered by code.
            Dim mWindow = Ui.Report("Preview")
            Assert.Contains("Rep_bankcode.mrt", mWindow.Text)
            Assert.Contains("Companyname = " & myCompanyName, Ui.ReportText(mWindow))
            Assert.Contains("Printname = " & myUserName, Ui.ReportText(mWindow))
            Assert.Equal({"KB01", "SC01"}, Ui.ReportRows(mWindow, "Bankcode").Rows.Cast(Of DataRow).Select(Function(r) r("Bankcode")))

            ' F6 opens the same layout as the designer, with the same two banks.
            Ui.Key(mForm, Keys.F6)
            mWindow = Ui.Report("Designer")
            Assert.Contains("Rep_bankcode.mrt", mWindow.Text)
            Assert.Equal(2, Ui.ReportRows(mWindow, "Bankcode").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Cheque_layout_is_generated_or_picked_then_designed_and_shown_with_a_sample_in_Thai_words()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            Dim mMine = Path.Combine(ui.Folder, "mine.mrt")
            File.WriteAllText(mMine, "")
            Dim mForm = ui.Open(Of Frm_bankcode)()
            Ui.Type(mForm, "TxtBankcode", "KB01")
            Ui.Leave(mForm, "TxtBankcode")
            ' Before any layout path is set, designing the cheque gives a not-found message.
            ' BtnGen then fills in the generated CF-KB01.mrt path.
            Ui.Click(mForm, "BtnDesignCheque")
            Assert.Equal({"ไม่พบฟอร์มการพิมพ์เช็ค โปรดตรวจสอบ ! "}, ui.Messages)
            Ui.Click(mForm, "BtnGen")
            Assert.Equal(ui.Folder & "\CF-KB01.mrt", Ui.Find(Of TextBox)(mForm, "TxtFilepath").Text)
            ' PickFile is armed before the click because the Open dialog is modal and the click
            ' does not return until the dialog closes.
            PickFile(mMine)
            Ui.Click(mForm, "BtnOpen")
            Assert.Equal(mMine, Ui.Find(Of TextBox)(mForm, "TxtFilepath").Text)

            Ui.Click(mForm, "BtnDesignCheque")
            Dim mWindow = Ui.Report("Designer")
            Assert.Contains("mine.mrt", mWindow.Text)
            ' The sample cheque of 25,900.75 is expected in words in the Baht variable and framed
            ' as "= 25,900.75 =" in Part1. Maindata holds exactly one row.
            Assert.Contains("Baht = ( สองหมื่นห้าพันเก้าร้อยบาทเจ็ดสิบห้าสตางค์ )", Ui.ReportText(mWindow))
            Dim mRow = Ui.ReportRows(mWindow, "Maindata").Rows.Cast(Of DataRow).Single()
            Assert.Equal({"สมมติ การค้า", "= 25,900.75 ="}, {mRow("Rname"), mRow("Part1")})
            Assert.Equal(25900.75D, mRow("Paymoney"))

            ' With CheckBoxDatetype checked, the preview's Printdatetype variable is expected to
            ' be 0.
            Ui.Find(Of CheckBox)(mForm, "CheckBoxDatetype").Checked = True
            Ui.Click(mForm, "BtnShowCheque")
            mWindow = Ui.Report("Preview")
            Assert.Contains("mine.mrt", mWindow.Text)
            Assert.Contains("Baht = ( สองหมื่นห้าพันเก้าร้อยบาทเจ็ดสิบห้าสตางค์ )", Ui.ReportText(mWindow))
            Assert.Contains("Printdatetype = 0", Ui.ReportText(mWindow))
            Assert.Equal("สมมติ การค้า", Ui.ReportRows(mWindow, "Maindata").Rows(0)("Rname"))
        End Using
    End Sub

    <Fact>
    Public Sub Mail_and_web_hand_the_banks_addresses_to_the_system()
        Using ui As New Ui
            Dim mForm = ui.Open(Of Frm_bankcode)()
            Ui.Type(mForm, "TxtBankmail", "info@kasikornbank.com")
            Ui.Type(mForm, "TxtBankweb", "www.kasikornbank.com")
            Assert.Equal("mailto:info@kasikornbank.com", Started(ui, mForm, "BtnSendmail"))
            Assert.Equal("http://www.kasikornbank.com", Started(ui, mForm, "BtnWeb"))
        End Using
    End Sub

    ''' <summary>
    ''' Clicks a button that hands an address to the system and returns what xdg-open was given, or "".
    ''' A fake xdg-open put first on PATH writes its argument to a file.
    ''' </summary>
    Friend Shared Function Started(ByVal ui As Ui, ByVal form As Form, ByVal button As String) As String
        ' The fake xdg-open writes its first argument to a .new file and then renames it, so the
        ' polling below never reads a half-written file.
        Dim mBin = Path.Combine(ui.Folder, "bin"), mLog = Path.Combine(ui.Folder, "started")
        Directory.CreateDirectory(mBin)
        File.WriteAllText(mBin & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" > " & mLog & ".new && mv " & mLog & ".new " & mLog & vbLf)
        ' The script must be executable before the click, hence the wait. This assembly sees the
        ' real Process, since the replacement class is Friend to the application.
        Process.Start(New ProcessStartInfo("chmod", "+x " & mBin & "/xdg-open") With {.UseShellExecute = False}).WaitForExit()
        Dim mPath = Environment.GetEnvironmentVariable("PATH")
        ' Putting mBin first on PATH makes the application's Process.Start find the fake xdg-open.
        ' The Finally restores PATH even if the click throws, so later tests see the original.
        Environment.SetEnvironmentVariable("PATH", mBin & ":" & mPath)
        Try
            Ui.Click(form, button)
        Finally
            Environment.SetEnvironmentVariable("PATH", mPath)
        End Try
        ' xdg-open runs as a separate process that the click does not wait for. The loop polls up
        ' to 100 times at 50 ms, about five seconds, before giving up with "".
        For i = 1 To 100
            If File.Exists(mLog) Then Exit For
            Threading.Thread.Sleep(50)
        Next
        If Not File.Exists(mLog) Then Return ""
        Dim mName = File.ReadAllText(mLog).Trim()
        ' Removing the log lets a later call in the same test wait for a fresh file instead of
        ' reading the previous address.
        File.Delete(mLog)
        Return mName
    End Function

    ''' <summary>
    ''' Picks a file in the next Open dialog. Mono shows it as a modal CommonDialog+DialogForm, a type
    ''' ui.InDialog can't name: this types the path in its file name box and clicks Open.
    ''' </summary>
    Private Shared Sub PickFile(ByVal fileName As String)
        ' A Windows Forms Timer ticks on the UI thread, so it keeps firing inside the modal
        ' dialog's message loop while the click is blocked.
        Dim mTimer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler mTimer.Tick,
            Sub()
                Dim mDialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.GetType().Name = "DialogForm")
                If mDialog Is Nothing Then Return
                ' Disposing first stops further ticks, so the dialog is filled and closed only
                ' once.
                mTimer.Dispose()
                ' The exact type check skips ComboBox subclasses, and the DropDown style marks the
                ' editable file name box.
                mDialog.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                ' The Open button is found by its text and clicked, which closes the dialog with
                ' the typed path.
                mDialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            End Sub
        mTimer.Start()
    End Sub
End Class
