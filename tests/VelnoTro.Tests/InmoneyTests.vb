Public Class InmoneyTests

    <Fact>
    Public Sub Print_shows_the_days_deposits()
        Using ui As New Ui
            ui.Exec("Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Recvmoney,Paymoney) Values ('D1','2026-12-10','09:00','1','KB01',500,0)")
            ui.Exec("Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Recvmoney,Paymoney) Values ('D2','2026-12-11','09:00','1','KB01',700,0)")
            ui.Exec("Insert Into Maindata (Docno,Days,Times,Chktype,Bankcode,Recvmoney,Paymoney) Values ('P1','2026-12-10','10:00','2','KB01',0,900)")
            Dim mForm = ui.Open(Of Frm_inmoney)()
            Ui.Find(Of DevExpress.XtraEditors.DateEdit)(mForm, "TxtDays").DateTime = #12/10/2026#
            Ui.Click(mForm, "ToolStripPrint")
            Dim mWindow = Ui.Report("Preview")
            Assert.Contains("Rep_inmoneybyday.mrt", mWindow.Text)
            Dim mText = Ui.ReportText(mWindow)
            Assert.Contains("Companyname = " & myCompanyName, mText)
            Assert.Contains("Printname = " & myUserName, mText)
            Assert.Contains("ShowCondition = ประจำวันที่ : 10/12/2569", mText)
            Assert.Equal({"D1"}, Ui.ReportRows(mWindow, "Maindata").Rows.Cast(Of DataRow).Select(Function(r) r("Docno")))
        End Using
    End Sub
End Class
