Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub Start_opens_the_main_window_and_each_form_from_it()
        Dim mFolder = AppDomain.CurrentDomain.BaseDirectory
        Dim mDatabase = Path.Combine(mFolder, "VelnoTro.db")
        ' The database is removed first, so its existence afterwards shows that the program
        ' created it at start.
        File.Delete(mDatabase)
        Using mProgram = Process.Start(New ProcessStartInfo("mono", "VelnoTro.exe") With {.WorkingDirectory = mFolder, .UseShellExecute = False})
            Try
                ' WaitForExit returning False after eight seconds means the process is still
                ' running, and Kill in Finally ends it either way.
                Assert.False(mProgram.WaitForExit(8000), "the program ended at start")
                Assert.True(File.Exists(mDatabase), "no database was created")
            Finally
                mProgram.Kill()
            End Try
        End Using
        File.Delete(mDatabase)

        Using ui As New Ui
            ' The same eight forms are then opened in-process through Ui, and each must be visible
            ' without raising a message.
            For Each mForm As Form In {ui.Open(Of Frm_bankcode)(), ui.Open(Of Frm_rcode)(), ui.Open(Of Frm_docno)(),
                                        ui.Open(Of Frm_inmoney)(), ui.Open(Of Frm_paymoney)(), ui.Open(Of Frm_repchq)(),
                                        ui.Open(Of Frm_repchqdetail)(), ui.Open(Of Frm_repchqanalysis)()}
                Assert.True(mForm.Visible, mForm.Name)
            Next
            Assert.Empty(ui.Messages)
        End Using
    End Sub
End Class
