''' <summary>
''' Checks the document-numbering form in both directions: values set in the Docno table appear in
''' TxtRcoderef and TxtRcoderun, and ToolStripAdd writes the edited Maindata prefix and counter into
''' that same single row, keeps the Rcode values, and hides the form.
''' </summary>
Public Class DocnoTests

    <Fact>
    Public Sub Docno_shows_the_numbering_row_and_saves_it()
        Using ui As New Ui
            ui.Exec("Update Docno Set Rcoderef='RC', Rcoderun=7")
            Dim mForm = ui.Open(Of Frm_docno)()
            Assert.Equal("RC", Ui.Find(Of TextBox)(mForm, "TxtRcoderef").Text)
            Assert.Equal(7D, Ui.Find(Of DevExpress.XtraEditors.CalcEdit)(mForm, "TxtRcoderun").Value)

            Ui.Type(mForm, "TxtMaindatadocref", "IN")
            Ui.Find(Of DevExpress.XtraEditors.CalcEdit)(mForm, "TxtMaindatadocrun").Value = 41
            Ui.Click(mForm, "ToolStripAdd")

            Dim mRow = ui.Rows("Select * From Docno").Rows.Cast(Of DataRow).Single()
            Assert.Equal({"RC", "IN"}, {mRow("Rcoderef"), mRow("Maindatadocref")})
            Assert.Equal({7L, 41L}, {mRow("Rcoderun"), mRow("Maindatadocrun")})
            Assert.False(mForm.Visible)
        End Using
    End Sub
End Class
