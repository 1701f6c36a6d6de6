Public Class BankcodeTests

    <Fact>
    Public Sub Seek_finds_a_bank_by_name_and_fills_the_form()
        Using ui As New Ui
            ui.AddBank("KB01", "Kasikorn", "111-1-11111-1")
            ui.AddBank("SC01", "Siam Commercial", "222-2-22222-2")
            Dim mForm = ui.Open(Of Frm_bankcode)()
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
End Class
