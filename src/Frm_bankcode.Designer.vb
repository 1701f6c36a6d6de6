<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_bankcode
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_bankcode))
        Me.BtnSeek = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtBankcode = New System.Windows.Forms.TextBox
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtBankname = New System.Windows.Forms.TextBox
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.TxtBankaccno = New System.Windows.Forms.TextBox
        Me.TxtBankbranch = New System.Windows.Forms.TextBox
        Me.TxtBankaddr1 = New System.Windows.Forms.TextBox
        Me.TxtBankaddr2 = New System.Windows.Forms.TextBox
        Me.TxtBanktel = New System.Windows.Forms.TextBox
        Me.TxtBankfax = New System.Windows.Forms.TextBox
        Me.TxtContactname = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtBankmail = New System.Windows.Forms.TextBox
        Me.TxtBankweb = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtBankaccname = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtBankacctype = New System.Windows.Forms.TextBox
        Me.BtnSendmail = New System.Windows.Forms.Button
        Me.BtnWeb = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.BtnDesignCheque = New System.Windows.Forms.Button
        Me.TxtFilepath = New System.Windows.Forms.TextBox
        Me.BtnShowCheque = New System.Windows.Forms.Button
        Me.CheckBoxDatetype = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.BtnGen = New System.Windows.Forms.Button
        Me.BtnOpen = New System.Windows.Forms.Button
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(301, 42)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 1
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "รหัสธนาคาร"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "ชื่อธนาคาร"
        '
        'TxtBankcode
        '
        Me.TxtBankcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBankcode.Location = New System.Drawing.Point(119, 44)
        Me.TxtBankcode.MaxLength = 15
        Me.TxtBankcode.Name = "TxtBankcode"
        Me.TxtBankcode.Size = New System.Drawing.Size(176, 20)
        Me.TxtBankcode.TabIndex = 0
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(794, 525)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 51
        Me.PictureBoxBg.TabStop = False
        '
        'TxtBankname
        '
        Me.TxtBankname.Location = New System.Drawing.Point(119, 71)
        Me.TxtBankname.MaxLength = 100
        Me.TxtBankname.Name = "TxtBankname"
        Me.TxtBankname.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankname.TabIndex = 2
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(86, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(84, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'TxtBankaccno
        '
        Me.TxtBankaccno.Location = New System.Drawing.Point(119, 149)
        Me.TxtBankaccno.MaxLength = 30
        Me.TxtBankaccno.Name = "TxtBankaccno"
        Me.TxtBankaccno.Size = New System.Drawing.Size(259, 20)
        Me.TxtBankaccno.TabIndex = 5
        '
        'TxtBankbranch
        '
        Me.TxtBankbranch.Location = New System.Drawing.Point(119, 97)
        Me.TxtBankbranch.MaxLength = 100
        Me.TxtBankbranch.Name = "TxtBankbranch"
        Me.TxtBankbranch.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankbranch.TabIndex = 3
        '
        'TxtBankaddr1
        '
        Me.TxtBankaddr1.Location = New System.Drawing.Point(119, 201)
        Me.TxtBankaddr1.MaxLength = 100
        Me.TxtBankaddr1.Name = "TxtBankaddr1"
        Me.TxtBankaddr1.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankaddr1.TabIndex = 7
        '
        'TxtBankaddr2
        '
        Me.TxtBankaddr2.Location = New System.Drawing.Point(119, 227)
        Me.TxtBankaddr2.MaxLength = 100
        Me.TxtBankaddr2.Name = "TxtBankaddr2"
        Me.TxtBankaddr2.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankaddr2.TabIndex = 8
        '
        'TxtBanktel
        '
        Me.TxtBanktel.Location = New System.Drawing.Point(119, 253)
        Me.TxtBanktel.MaxLength = 100
        Me.TxtBanktel.Name = "TxtBanktel"
        Me.TxtBanktel.Size = New System.Drawing.Size(415, 20)
        Me.TxtBanktel.TabIndex = 9
        '
        'TxtBankfax
        '
        Me.TxtBankfax.Location = New System.Drawing.Point(119, 279)
        Me.TxtBankfax.MaxLength = 100
        Me.TxtBankfax.Name = "TxtBankfax"
        Me.TxtBankfax.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankfax.TabIndex = 10
        '
        'TxtContactname
        '
        Me.TxtContactname.Location = New System.Drawing.Point(119, 357)
        Me.TxtContactname.MaxLength = 200
        Me.TxtContactname.Name = "TxtContactname"
        Me.TxtContactname.Size = New System.Drawing.Size(415, 20)
        Me.TxtContactname.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "เลขบัญชี"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "สาขา"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 204)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "ที่อยู่"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "โทรศัพท์"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 282)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "แฟกซ์"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 360)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "ติดต่อกับ"
        '
        'TxtBankmail
        '
        Me.TxtBankmail.Location = New System.Drawing.Point(119, 305)
        Me.TxtBankmail.MaxLength = 100
        Me.TxtBankmail.Name = "TxtBankmail"
        Me.TxtBankmail.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankmail.TabIndex = 11
        '
        'TxtBankweb
        '
        Me.TxtBankweb.Location = New System.Drawing.Point(119, 331)
        Me.TxtBankweb.MaxLength = 100
        Me.TxtBankweb.Name = "TxtBankweb"
        Me.TxtBankweb.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankweb.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 308)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "E-Mail"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 334)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Web Site"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "ชื่อบัญชี"
        '
        'TxtBankaccname
        '
        Me.TxtBankaccname.Location = New System.Drawing.Point(119, 123)
        Me.TxtBankaccname.MaxLength = 100
        Me.TxtBankaccname.Name = "TxtBankaccname"
        Me.TxtBankaccname.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankaccname.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 178)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "ประเภทบัญชี"
        '
        'TxtBankacctype
        '
        Me.TxtBankacctype.Location = New System.Drawing.Point(119, 175)
        Me.TxtBankacctype.MaxLength = 100
        Me.TxtBankacctype.Name = "TxtBankacctype"
        Me.TxtBankacctype.Size = New System.Drawing.Size(415, 20)
        Me.TxtBankacctype.TabIndex = 6
        '
        'BtnSendmail
        '
        Me.BtnSendmail.Image = CType(resources.GetObject("BtnSendmail.Image"), System.Drawing.Image)
        Me.BtnSendmail.Location = New System.Drawing.Point(540, 302)
        Me.BtnSendmail.Name = "BtnSendmail"
        Me.BtnSendmail.Size = New System.Drawing.Size(27, 23)
        Me.BtnSendmail.TabIndex = 12
        Me.BtnSendmail.TabStop = False
        Me.BtnSendmail.UseVisualStyleBackColor = True
        '
        'BtnWeb
        '
        Me.BtnWeb.Image = CType(resources.GetObject("BtnWeb.Image"), System.Drawing.Image)
        Me.BtnWeb.Location = New System.Drawing.Point(540, 328)
        Me.BtnWeb.Name = "BtnWeb"
        Me.BtnWeb.Size = New System.Drawing.Size(27, 23)
        Me.BtnWeb.TabIndex = 14
        Me.BtnWeb.TabStop = False
        Me.BtnWeb.UseVisualStyleBackColor = True
        '
        'BtnDesignCheque
        '
        Me.BtnDesignCheque.Image = CType(resources.GetObject("BtnDesignCheque.Image"), System.Drawing.Image)
        Me.BtnDesignCheque.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnDesignCheque.Location = New System.Drawing.Point(656, 44)
        Me.BtnDesignCheque.Name = "BtnDesignCheque"
        Me.BtnDesignCheque.Size = New System.Drawing.Size(165, 72)
        Me.BtnDesignCheque.TabIndex = 499
        Me.BtnDesignCheque.Text = "ออกแบบฟอร์มพิมพ์เช็ค"
        Me.BtnDesignCheque.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDesignCheque.UseVisualStyleBackColor = True
        '
        'TxtFilepath
        '
        Me.TxtFilepath.Location = New System.Drawing.Point(119, 383)
        Me.TxtFilepath.MaxLength = 200
        Me.TxtFilepath.Name = "TxtFilepath"
        Me.TxtFilepath.Size = New System.Drawing.Size(635, 20)
        Me.TxtFilepath.TabIndex = 16
        '
        'BtnShowCheque
        '
        Me.BtnShowCheque.Image = CType(resources.GetObject("BtnShowCheque.Image"), System.Drawing.Image)
        Me.BtnShowCheque.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnShowCheque.Location = New System.Drawing.Point(656, 126)
        Me.BtnShowCheque.Name = "BtnShowCheque"
        Me.BtnShowCheque.Size = New System.Drawing.Size(165, 72)
        Me.BtnShowCheque.TabIndex = 501
        Me.BtnShowCheque.Text = "ดูตัวอย่างแบบฟอร์มพิมพ์เช็ค"
        Me.BtnShowCheque.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShowCheque.UseVisualStyleBackColor = True
        '
        'CheckBoxDatetype
        '
        Me.CheckBoxDatetype.AutoSize = True
        Me.CheckBoxDatetype.Location = New System.Drawing.Point(656, 229)
        Me.CheckBoxDatetype.Name = "CheckBoxDatetype"
        Me.CheckBoxDatetype.Size = New System.Drawing.Size(157, 17)
        Me.CheckBoxDatetype.TabIndex = 502
        Me.CheckBoxDatetype.Text = "รูปแบบวันที่ DD/MM/YYYY"
        Me.CheckBoxDatetype.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 386)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 13)
        Me.Label13.TabIndex = 503
        Me.Label13.Text = "ที่เก็บแฟ้มพิมพ์เช็ค"
        '
        'BtnGen
        '
        Me.BtnGen.Image = CType(resources.GetObject("BtnGen.Image"), System.Drawing.Image)
        Me.BtnGen.Location = New System.Drawing.Point(760, 381)
        Me.BtnGen.Name = "BtnGen"
        Me.BtnGen.Size = New System.Drawing.Size(27, 23)
        Me.BtnGen.TabIndex = 504
        Me.BtnGen.TabStop = False
        Me.BtnGen.UseVisualStyleBackColor = True
        '
        'BtnOpen
        '
        Me.BtnOpen.Image = CType(resources.GetObject("BtnOpen.Image"), System.Drawing.Image)
        Me.BtnOpen.Location = New System.Drawing.Point(794, 381)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpen.TabIndex = 505
        Me.BtnOpen.Tag = ""
        Me.BtnOpen.UseVisualStyleBackColor = True
        '
        'Frm_bankcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.BtnOpen)
        Me.Controls.Add(Me.BtnGen)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CheckBoxDatetype)
        Me.Controls.Add(Me.BtnShowCheque)
        Me.Controls.Add(Me.TxtFilepath)
        Me.Controls.Add(Me.BtnDesignCheque)
        Me.Controls.Add(Me.BtnWeb)
        Me.Controls.Add(Me.BtnSendmail)
        Me.Controls.Add(Me.TxtBankacctype)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtBankaccname)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtBankweb)
        Me.Controls.Add(Me.TxtBankmail)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtContactname)
        Me.Controls.Add(Me.TxtBankfax)
        Me.Controls.Add(Me.TxtBanktel)
        Me.Controls.Add(Me.TxtBankaddr2)
        Me.Controls.Add(Me.TxtBankaddr1)
        Me.Controls.Add(Me.TxtBankbranch)
        Me.Controls.Add(Me.TxtBankaccno)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.BtnSeek)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtBankcode)
        Me.Controls.Add(Me.PictureBoxBg)
        Me.Controls.Add(Me.TxtBankname)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_bankcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสธนาคาร"
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtBankcode As System.Windows.Forms.TextBox
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TxtBankname As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtBankaccno As System.Windows.Forms.TextBox
    Friend WithEvents TxtBankbranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtBankaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBankaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBanktel As System.Windows.Forms.TextBox
    Friend WithEvents TxtBankfax As System.Windows.Forms.TextBox
    Friend WithEvents TxtContactname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtBankmail As System.Windows.Forms.TextBox
    Friend WithEvents TxtBankweb As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtBankaccname As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtBankacctype As System.Windows.Forms.TextBox
    Friend WithEvents BtnSendmail As System.Windows.Forms.Button
    Friend WithEvents BtnWeb As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnDesignCheque As System.Windows.Forms.Button
    Friend WithEvents TxtFilepath As System.Windows.Forms.TextBox
    Friend WithEvents BtnShowCheque As System.Windows.Forms.Button
    Friend WithEvents CheckBoxDatetype As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnGen As System.Windows.Forms.Button
    Friend WithEvents BtnOpen As System.Windows.Forms.Button
End Class
