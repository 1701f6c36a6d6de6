<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripBankcode = New System.Windows.Forms.ToolStripButton
        Me.ToolStripRcode = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDocno = New System.Windows.Forms.ToolStripButton
        Me.ToolStripInmoney = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPaymoney = New System.Windows.Forms.ToolStripButton
        Me.ToolStripRepchq = New System.Windows.Forms.ToolStripButton
        Me.ToolStripRepchqdetail = New System.Windows.Forms.ToolStripButton
        Me.ToolStripRepchqanalysis = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripBankcode, Me.ToolStripRcode, Me.ToolStripDocno, Me.ToolStripInmoney, Me.ToolStripPaymoney, Me.ToolStripRepchq, Me.ToolStripRepchqdetail, Me.ToolStripRepchqanalysis, Me.ToolStripExit})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.TabIndex = 0
        '
        'ToolStripBankcode
        '
        Me.ToolStripBankcode.Name = "ToolStripBankcode"
        Me.ToolStripBankcode.Text = "รหัสธนาคาร"
        '
        'ToolStripRcode
        '
        Me.ToolStripRcode.Name = "ToolStripRcode"
        Me.ToolStripRcode.Text = "รหัสผู้รับเช็ค"
        '
        'ToolStripDocno
        '
        Me.ToolStripDocno.Name = "ToolStripDocno"
        Me.ToolStripDocno.Text = "เลขที่เอกสาร"
        '
        'ToolStripInmoney
        '
        Me.ToolStripInmoney.Name = "ToolStripInmoney"
        Me.ToolStripInmoney.Text = "นำเงินเข้าธนาคาร"
        '
        'ToolStripPaymoney
        '
        Me.ToolStripPaymoney.Name = "ToolStripPaymoney"
        Me.ToolStripPaymoney.Text = "จ่ายเช็ค / เบิกเงิน"
        '
        'ToolStripRepchq
        '
        Me.ToolStripRepchq.Name = "ToolStripRepchq"
        Me.ToolStripRepchq.Text = "รายงานสรุป"
        '
        'ToolStripRepchqdetail
        '
        Me.ToolStripRepchqdetail.Name = "ToolStripRepchqdetail"
        Me.ToolStripRepchqdetail.Text = "รายงานรายละเอียด"
        '
        'ToolStripRepchqanalysis
        '
        Me.ToolStripRepchqanalysis.Name = "ToolStripRepchqanalysis"
        Me.ToolStripRepchqanalysis.Text = "รายงานเชิงวิเคราะห์"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Text = "ออก"
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "Frm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ระบบบัญชีเงินฝากธนาคารและเช็ค"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripBankcode As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRcode As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDocno As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripInmoney As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPaymoney As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRepchq As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRepchqdetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRepchqanalysis As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
End Class
