<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_docno
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_docno))
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripAdd = New System.Windows.Forms.ToolStripButton()
        Me.TxtRcoderun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtRcoderef = New System.Windows.Forms.TextBox()
        Me.TxtPersoncoderun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtPersoncoderef = New System.Windows.Forms.TextBox()
        Me.TxtMaindatadocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtMaindatadocref = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtRcoderun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPersoncoderun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaindatadocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(79, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripAdd, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripAdd
        '
        Me.ToolStripAdd.Image = CType(resources.GetObject("ToolStripAdd.Image"), System.Drawing.Image)
        Me.ToolStripAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripAdd.Name = "ToolStripAdd"
        Me.ToolStripAdd.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripAdd.Text = "บันทึก (F2)"
        Me.ToolStripAdd.ToolTipText = "บันทึกข้อมูล"
        '
        'TxtRcoderun
        '
        Me.TxtRcoderun.Location = New System.Drawing.Point(346, 19)
        Me.TxtRcoderun.Name = "TxtRcoderun"
        Me.TxtRcoderun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRcoderun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRcoderun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRcoderun.Properties.EditFormat.FormatString = "n2"
        Me.TxtRcoderun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRcoderun.Size = New System.Drawing.Size(129, 20)
        Me.TxtRcoderun.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "รหัสผู้รับเช็ค"
        '
        'TxtRcoderef
        '
        Me.TxtRcoderef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRcoderef.Location = New System.Drawing.Point(229, 19)
        Me.TxtRcoderef.MaxLength = 20
        Me.TxtRcoderef.Name = "TxtRcoderef"
        Me.TxtRcoderef.Size = New System.Drawing.Size(111, 20)
        Me.TxtRcoderef.TabIndex = 0
        '
        'TxtPersoncoderun
        '
        Me.TxtPersoncoderun.Location = New System.Drawing.Point(346, 44)
        Me.TxtPersoncoderun.Name = "TxtPersoncoderun"
        Me.TxtPersoncoderun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPersoncoderun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPersoncoderun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPersoncoderun.Properties.EditFormat.FormatString = "n2"
        Me.TxtPersoncoderun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPersoncoderun.Size = New System.Drawing.Size(129, 20)
        Me.TxtPersoncoderun.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "รหัสพนักงาน"
        '
        'TxtPersoncoderef
        '
        Me.TxtPersoncoderef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncoderef.Location = New System.Drawing.Point(229, 44)
        Me.TxtPersoncoderef.MaxLength = 20
        Me.TxtPersoncoderef.Name = "TxtPersoncoderef"
        Me.TxtPersoncoderef.Size = New System.Drawing.Size(111, 20)
        Me.TxtPersoncoderef.TabIndex = 2
        '
        'TxtMaindatadocrun
        '
        Me.TxtMaindatadocrun.Location = New System.Drawing.Point(346, 70)
        Me.TxtMaindatadocrun.Name = "TxtMaindatadocrun"
        Me.TxtMaindatadocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMaindatadocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMaindatadocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMaindatadocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtMaindatadocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMaindatadocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtMaindatadocrun.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 13)
        Me.Label14.TabIndex = 81
        Me.Label14.Text = "เลขที่เอกสารรับจ่าย"
        '
        'TxtMaindatadocref
        '
        Me.TxtMaindatadocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMaindatadocref.Location = New System.Drawing.Point(229, 70)
        Me.TxtMaindatadocref.MaxLength = 20
        Me.TxtMaindatadocref.Name = "TxtMaindatadocref"
        Me.TxtMaindatadocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtMaindatadocref.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtRcoderef)
        Me.GroupBox1.Controls.Add(Me.TxtRcoderun)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtPersoncoderun)
        Me.GroupBox1.Controls.Add(Me.TxtPersoncoderef)
        Me.GroupBox1.Controls.Add(Me.TxtMaindatadocrun)
        Me.GroupBox1.Controls.Add(Me.TxtMaindatadocref)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(818, 525)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(794, 526)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 387
        Me.PictureBoxBg.TabStop = False
        '
        'Frm_docno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.PictureBoxBg)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_docno"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าเลขที่เอกสาร"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtRcoderun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPersoncoderun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMaindatadocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtRcoderun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtRcoderef As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersoncoderun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtPersoncoderef As System.Windows.Forms.TextBox
    Friend WithEvents TxtMaindatadocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtMaindatadocref As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
End Class
