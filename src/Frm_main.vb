''' <summary>
''' The main window: each button opens one of the program's forms.
''' </summary>
Public Class Frm_main

    ''' <summary>
    ''' Every click creates a new instance, so repeated clicks open separate windows, each with its
    ''' own state, rather than bringing an open one forward.
    ''' </summary>
    Private Sub ToolStripBankcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripBankcode.Click
        Dim mForm As New Frm_bankcode
        ' Show is modeless, so this window stays usable. Passing Me makes it the owner, which
        ' keeps the opened form above it and minimizes it along with it.
        mForm.Show(Me)
    End Sub

    Private Sub ToolStripRcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRcode.Click
        Dim mForm As New Frm_rcode
        mForm.Show(Me)
    End Sub

    Private Sub ToolStripDocno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDocno.Click
        Dim mForm As New Frm_docno
        mForm.Show(Me)
    End Sub

    Private Sub ToolStripInmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripInmoney.Click
        Dim mForm As New Frm_inmoney
        mForm.Show(Me)
    End Sub

    ''' <summary>
    ''' Frm_paymoney checks the user's rights when it loads and can close itself straight after
    ''' opening if opening is not allowed.
    ''' </summary>
    Private Sub ToolStripPaymoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPaymoney.Click
        Dim mForm As New Frm_paymoney
        mForm.Show(Me)
    End Sub

    Private Sub ToolStripRepchq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRepchq.Click
        Dim mForm As New Frm_repchq
        mForm.Show(Me)
    End Sub

    Private Sub ToolStripRepchqdetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRepchqdetail.Click
        Dim mForm As New Frm_repchqdetail
        mForm.Show(Me)
    End Sub

    Private Sub ToolStripRepchqanalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRepchqanalysis.Click
        Dim mForm As New Frm_repchqanalysis
        mForm.Show(Me)
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' Closing this owner also closes every form opened from it with Show(Me).
        Me.Close()
    End Sub
End Class
