''' <summary>Job 21: the user's Permission row turns off the toolbar items and keys it denies, and closes a form it may not open.</summary>
Public Class RightsTests

    ' Each form, the box its code goes in, and a code that exists (the report forms have none).
    Private Shared ReadOnly Forms As String()() = {
        ({"Frm_bankcode", "TxtBankcode", "KB01"}), ({"Frm_rcode", "TxtRcode", "R01"}), ({"Frm_docno", "", ""}),
        ({"Frm_inmoney", "TxtDocno", "D1"}), ({"Frm_paymoney", "TxtDocno", "P1"}), ({"Frm_repchq", "", ""}),
        ({"Frm_repchqdetail", "", ""}), ({"Frm_repchqanalysis", "", ""})}

    ''' <summary>Seeds a row for each form's table and gives each form the Permission row
    ''' "Canopen,Canadd,Canedit,Candelete,Canprint,Candesign"; OTHER, another user, is denied all
    ''' first.</summary>
    Private Shared Function OpenAll(ByVal ui As Ui, ByVal rights As String) As Form()
        ' One row is seeded for each table the forms show, so an existing code can be typed
        ' wherever a form has a code box.
        ui.AddBank("KB01", "Kasikorn", "111")
        ui.Exec("Insert Into Rcode (Rcode,Rname) Values ('R01','Somchai')")
        ui.Exec("Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Moneytype,Recvmoney,Paymoney) Values ('D1',?,'09:00','1','KB01','1',500,0),('P1',?,'09:00','2','KB01','1',0,300)", CheckDate(Date.Today), CheckDate(Date.Today))
        For Each mForm In Forms
            ' OTHER's all-zero row for the same form goes in first, so a pass shows the rights are
            ' read from the current user's own row.
            ui.Exec("Insert Into Permission Values ('OTHER',?,0,0,0,0,0,0)", mForm(0))
            ' The rights text is spliced into the SQL, so it must be six comma-separated values in
            ' the order of the summary.
            ui.Exec("Insert Into Permission Values (?,?," & rights & ")", myUserCode, mForm(0))
        Next
        ' The forms come back in the order of the Forms table, which the first test indexes in
        ' step with this array.
        Return {ui.Open(Of Frm_bankcode)(), ui.Open(Of Frm_rcode)(), ui.Open(Of Frm_docno)(), ui.Open(Of Frm_inmoney)(),
                ui.Open(Of Frm_paymoney)(), ui.Open(Of Frm_repchq)(), ui.Open(Of Frm_repchqdetail)(), ui.Open(Of Frm_repchqanalysis)()}
    End Function

    ''' <summary>Which toolbar items of the form are enabled, e.g. "Save Del Print Design".</summary>
    Private Shared Function Items(ByVal form As Form) As String
        ' Items the toolbar does not have are skipped by ContainsKey, and Single requires each
        ' form to hold exactly one ToolStrip.
        Return String.Join(" ", {"Save", "Add", "Del", "Print", "Design"}.Where(
            Function(n) form.Controls.OfType(Of ToolStrip)().Single().Items.ContainsKey("ToolStrip" & n) AndAlso Ui.Enabled(form, "ToolStrip" & n)))
    End Function

    Private Shared Function Snapshot(ByVal ui As Ui) As String
        ' Programlog is included, so an unchanged snapshot also shows that no log row was written.
        Return String.Join("|", {"Bankcode", "Rcode", "Maindata", "Docno", "Programlog"}.Select(
            Function(t) String.Join(",", ui.Rows("Select * From " & t).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))))
    End Function

    Private Shared Function ReportWindows() As Integer
        Return Application.OpenForms.Cast(Of Form)().Count(Function(w) w.Name.StartsWith("StiReport"))
    End Function

    <Fact>
    Public Sub Denied_rights_disable_the_toolbar_items_and_their_keys_do_nothing()
        Using ui As New Ui
            Dim mForms = OpenAll(ui, "1,0,0,0,0,0")
            Dim mBefore = Snapshot(ui)
            For i = 0 To mForms.Length - 1
                ' With only Canopen set, every item is off, so the expected text ends after the
                ' colon; the form name makes a failure point at the form.
                Assert.Equal(mForms(i).Name & ": ", mForms(i).Name & ": " & Items(mForms(i)))
                ' The existing code gives save and delete a record to act on, yet every key below
                ' must do nothing.
                If Forms(i)(1) <> "" Then Ui.Type(mForms(i), Forms(i)(1), Forms(i)(2))
                For Each mKey In {Keys.F2, Keys.F3, Keys.F5, Keys.F6}
                    Ui.Key(mForms(i), mKey)
                Next
            Next
            Assert.Empty(ui.Messages)
            Assert.Equal(0, ReportWindows())
            Assert.Equal(mBefore, Snapshot(ui))
        End Using
    End Sub

    <Fact>
    Public Sub Each_right_turns_off_its_own_item_and_save_keeps_the_right_it_has()
        Using ui As New Ui
            ' Add and print allowed; edit, delete and design denied.
            Dim mForms = OpenAll(ui, "1,1,0,0,1,0")
            For Each mForm In mForms
                ' Frm_docno shows only Add, the report forms only Print, and the other forms Save
                ' and Print, since save stays on while adding is allowed.
                Assert.Equal(mForm.Name & ": " & If(TypeOf mForm Is Frm_docno, "Add", If(mForm.Name.StartsWith("Frm_rep"), "Print", "Save Print")),
                             mForm.Name & ": " & Items(mForm))
            Next
            Dim mBank = mForms(0)
            Ui.Type(mBank, "TxtBankcode", "KB01")
            Ui.Type(mBank, "TxtBankname", "Changed")
            For Each mKey In {Keys.F2, Keys.F3, Keys.F6}
                Ui.Key(mBank, mKey)
            Next
            Ui.Key(mForms(5), Keys.F6)
            Assert.Empty(ui.Messages)
            Assert.Equal(0, ReportWindows())
            Assert.Equal("Kasikorn", ui.Rows("Select Bankname From Bankcode").Rows(0)(0))

            ' A new code is added, and print works from its key.
            Ui.Type(mBank, "TxtBankcode", "SC01")
            ' SC01 is new, so F2 is an add: it asks the one save question and adds the second
            ' bank.
            Ui.Key(mBank, Keys.F2)
            Ui.Key(mBank, Keys.F5)
            Ui.Key(mForms(5), Keys.F5)
            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, ui.Messages)
            Assert.Equal(2, ui.Rows("Select * From Bankcode").Rows.Count)
            ' F5 on the bank form and on Frm_repchq each open a report window, two in all.
            Assert.Equal(2, ReportWindows())
        End Using
    End Sub

    <Fact>
    Public Sub A_form_the_user_may_not_open_closes_as_it_opens()
        Using ui As New Ui
            For Each mForm In Forms
                ' Canopen is 0 while every other right is 1.
                ui.Exec("Insert Into Permission Values (?,?,0,1,1,1,1,1)", myUserCode, mForm(0))
                ui.ClickButtonOf(mForm(0))
            Next
            ' Only the main window remains open, and no message was shown.
            Assert.Equal({ui.Main}, Application.OpenForms.Cast(Of Form)())
            Assert.Empty(ui.Messages)
        End Using
    End Sub
End Class
