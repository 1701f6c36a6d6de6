Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub Start_opens_the_main_window_and_each_form_from_it()
        Using ui As New Ui
            For Each mForm As Form In {ui.Open(Of Frm_bankcode)(), ui.Open(Of Frm_rcode)(), ui.Open(Of Frm_docno)(),
                                        ui.Open(Of Frm_inmoney)(), ui.Open(Of Frm_paymoney)(), ui.Open(Of Frm_repchq)(),
                                        ui.Open(Of Frm_repchqdetail)(), ui.Open(Of Frm_repchqanalysis)()}
                Assert.True(mForm.Visible, mForm.Name)
            Next
            Assert.Empty(ui.Messages)
        End Using
    End Sub
End Class
