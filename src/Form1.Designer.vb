Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Btn_dosch = New System.Windows.Forms.Button
        Me.Txb_Dout = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Btn_dsch = New System.Windows.Forms.Button
        Me.Txb_Dfile = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Cbx_mdb = New System.Windows.Forms.CheckBox
        Me.Btn_run = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Btn_dpcosch = New System.Windows.Forms.Button
        Me.Txb_DPCout = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Btn_dpcsch = New System.Windows.Forms.Button
        Me.Txb_dpcfile = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Cbx_dt = New System.Windows.Forms.CheckBox
        Me.Cbx_db = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Lbl_ver = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Btn_ff4osch = New System.Windows.Forms.Button
        Me.Txb_FF4out = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Btn_ff4sch = New System.Windows.Forms.Button
        Me.Txb_FF4file = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Btn_ff1osch = New System.Windows.Forms.Button
        Me.Txb_FF1out = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Btn_ff1sch = New System.Windows.Forms.Button
        Me.Txb_FF1file = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Btn_fosch = New System.Windows.Forms.Button
        Me.Txb_Fout = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Btn_fsch = New System.Windows.Forms.Button
        Me.Txb_Ffile = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Btn_eosch = New System.Windows.Forms.Button
        Me.Txb_Eout = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Btn_esch = New System.Windows.Forms.Button
        Me.Txb_Efile = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Rtb_msg = New System.Windows.Forms.RichTextBox
        Me.Txb_sinym = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Btn_dtbl = New System.Windows.Forms.Button
        Me.Txb_dtbl = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Btn_dfmtsch = New System.Windows.Forms.Button
        Me.Txb_dfmt = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Btn_ddefsch = New System.Windows.Forms.Button
        Me.Txb_dstup = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Btn_errdir = New System.Windows.Forms.Button
        Me.Txb_errdir = New System.Windows.Forms.TextBox
        Me.lbl = New System.Windows.Forms.Label
        Me.Cbx_dblog = New System.Windows.Forms.CheckBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Btn_dpctbl = New System.Windows.Forms.Button
        Me.Txb_dpctbl = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Btn_dpcfmtsch = New System.Windows.Forms.Button
        Me.Txb_dpcfmt = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Btn_dpcdefsch = New System.Windows.Forms.Button
        Me.Txb_dpcstup = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Btn_otdir = New System.Windows.Forms.Button
        Me.Txb_otdir = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Btn_indir = New System.Windows.Forms.Button
        Me.Txb_indir = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Btn_upini = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Btn_ff4tbl = New System.Windows.Forms.Button
        Me.Txb_ff4tbl = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Btn_ff4fmtsch = New System.Windows.Forms.Button
        Me.Txb_ff4fmt = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Btn_ff4defsch = New System.Windows.Forms.Button
        Me.Txb_ff4stup = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Btn_ff1tbl = New System.Windows.Forms.Button
        Me.Txb_ff1tbl = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Btn_ff1fmtsch = New System.Windows.Forms.Button
        Me.Txb_ff1fmt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Btn_ff1defsch = New System.Windows.Forms.Button
        Me.Txb_ff1stup = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Btn_ftbl = New System.Windows.Forms.Button
        Me.Txb_ftbl = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Btn_ffmtsch = New System.Windows.Forms.Button
        Me.Txb_ffmt = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Btn_fdefsch = New System.Windows.Forms.Button
        Me.Txb_fstup = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Btn_etbl = New System.Windows.Forms.Button
        Me.Txb_etbl = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Btn_efmtsch = New System.Windows.Forms.Button
        Me.Txb_efmt = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Btn_edefsch = New System.Windows.Forms.Button
        Me.Txb_estup = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(478, 610)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.Cbx_mdb)
        Me.TabPage1.Controls.Add(Me.Btn_run)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Cbx_dt)
        Me.TabPage1.Controls.Add(Me.Cbx_db)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Lbl_ver)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Rtb_msg)
        Me.TabPage1.Controls.Add(Me.Txb_sinym)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(470, 584)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "処理"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Btn_dosch)
        Me.Panel6.Controls.Add(Me.Txb_Dout)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Controls.Add(Me.Btn_dsch)
        Me.Panel6.Controls.Add(Me.Txb_Dfile)
        Me.Panel6.Controls.Add(Me.Label32)
        Me.Panel6.Location = New System.Drawing.Point(6, 300)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(459, 49)
        Me.Panel6.TabIndex = 41
        '
        'Btn_dosch
        '
        Me.Btn_dosch.Location = New System.Drawing.Point(402, 23)
        Me.Btn_dosch.Name = "Btn_dosch"
        Me.Btn_dosch.Size = New System.Drawing.Size(49, 23)
        Me.Btn_dosch.TabIndex = 34
        Me.Btn_dosch.Text = "開　く"
        Me.Btn_dosch.UseVisualStyleBackColor = True
        '
        'Txb_Dout
        '
        Me.Txb_Dout.Location = New System.Drawing.Point(83, 25)
        Me.Txb_Dout.Name = "Txb_Dout"
        Me.Txb_Dout.Size = New System.Drawing.Size(312, 19)
        Me.Txb_Dout.TabIndex = 33
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(44, 28)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(33, 12)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "データ"
        '
        'Btn_dsch
        '
        Me.Btn_dsch.Location = New System.Drawing.Point(375, 1)
        Me.Btn_dsch.Name = "Btn_dsch"
        Me.Btn_dsch.Size = New System.Drawing.Size(75, 23)
        Me.Btn_dsch.TabIndex = 21
        Me.Btn_dsch.Text = "検　索"
        Me.Btn_dsch.UseVisualStyleBackColor = True
        '
        'Txb_Dfile
        '
        Me.Txb_Dfile.Location = New System.Drawing.Point(58, 3)
        Me.Txb_Dfile.Name = "Txb_Dfile"
        Me.Txb_Dfile.Size = New System.Drawing.Size(312, 19)
        Me.Txb_Dfile.TabIndex = 20
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(48, 12)
        Me.Label32.TabIndex = 29
        Me.Label32.Text = "Ｄファイル"
        '
        'Cbx_mdb
        '
        Me.Cbx_mdb.AutoSize = True
        Me.Cbx_mdb.Location = New System.Drawing.Point(161, 5)
        Me.Cbx_mdb.Name = "Cbx_mdb"
        Me.Cbx_mdb.Size = New System.Drawing.Size(102, 16)
        Me.Cbx_mdb.TabIndex = 40
        Me.Cbx_mdb.Text = "Access用データ"
        Me.Cbx_mdb.UseVisualStyleBackColor = True
        '
        'Btn_run
        '
        Me.Btn_run.Location = New System.Drawing.Point(383, 378)
        Me.Btn_run.Name = "Btn_run"
        Me.Btn_run.Size = New System.Drawing.Size(75, 34)
        Me.Btn_run.TabIndex = 39
        Me.Btn_run.Text = "実　行"
        Me.Btn_run.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(122, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 12)
        Me.Label29.TabIndex = 38
        Me.Label29.Text = "(yyyymm)"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Btn_dpcosch)
        Me.Panel5.Controls.Add(Me.Txb_DPCout)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.Btn_dpcsch)
        Me.Panel5.Controls.Add(Me.Txb_dpcfile)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Location = New System.Drawing.Point(6, 251)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(459, 49)
        Me.Panel5.TabIndex = 37
        '
        'Btn_dpcosch
        '
        Me.Btn_dpcosch.Location = New System.Drawing.Point(402, 23)
        Me.Btn_dpcosch.Name = "Btn_dpcosch"
        Me.Btn_dpcosch.Size = New System.Drawing.Size(49, 23)
        Me.Btn_dpcosch.TabIndex = 34
        Me.Btn_dpcosch.Text = "開　く"
        Me.Btn_dpcosch.UseVisualStyleBackColor = True
        '
        'Txb_DPCout
        '
        Me.Txb_DPCout.Location = New System.Drawing.Point(83, 25)
        Me.Txb_DPCout.Name = "Txb_DPCout"
        Me.Txb_DPCout.Size = New System.Drawing.Size(312, 19)
        Me.Txb_DPCout.TabIndex = 33
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(44, 28)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 12)
        Me.Label30.TabIndex = 35
        Me.Label30.Text = "データ"
        '
        'Btn_dpcsch
        '
        Me.Btn_dpcsch.Location = New System.Drawing.Point(375, 1)
        Me.Btn_dpcsch.Name = "Btn_dpcsch"
        Me.Btn_dpcsch.Size = New System.Drawing.Size(75, 23)
        Me.Btn_dpcsch.TabIndex = 21
        Me.Btn_dpcsch.Text = "検　索"
        Me.Btn_dpcsch.UseVisualStyleBackColor = True
        '
        'Txb_dpcfile
        '
        Me.Txb_dpcfile.Location = New System.Drawing.Point(58, 3)
        Me.Txb_dpcfile.Name = "Txb_dpcfile"
        Me.Txb_dpcfile.Size = New System.Drawing.Size(312, 19)
        Me.Txb_dpcfile.TabIndex = 20
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 12)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "DPCコード"
        '
        'Cbx_dt
        '
        Me.Cbx_dt.AutoSize = True
        Me.Cbx_dt.Location = New System.Drawing.Point(66, 19)
        Me.Cbx_dt.Name = "Cbx_dt"
        Me.Cbx_dt.Size = New System.Drawing.Size(76, 16)
        Me.Cbx_dt.TabIndex = 2
        Me.Cbx_dt.Text = "データ作成"
        Me.Cbx_dt.UseVisualStyleBackColor = True
        '
        'Cbx_db
        '
        Me.Cbx_db.AutoSize = True
        Me.Cbx_db.Checked = True
        Me.Cbx_db.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Cbx_db.Location = New System.Drawing.Point(66, 5)
        Me.Cbx_db.Name = "Cbx_db"
        Me.Cbx_db.Size = New System.Drawing.Size(66, 16)
        Me.Cbx_db.TabIndex = 1
        Me.Cbx_db.Text = "ＤＢ登録"
        Me.Cbx_db.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 12)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "データ作成"
        '
        'Lbl_ver
        '
        Me.Lbl_ver.AutoSize = True
        Me.Lbl_ver.Location = New System.Drawing.Point(329, 570)
        Me.Lbl_ver.Name = "Lbl_ver"
        Me.Lbl_ver.Size = New System.Drawing.Size(21, 12)
        Me.Lbl_ver.TabIndex = 33
        Me.Lbl_ver.Text = "ver"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Btn_ff4osch)
        Me.Panel4.Controls.Add(Me.Txb_FF4out)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Btn_ff4sch)
        Me.Panel4.Controls.Add(Me.Txb_FF4file)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Location = New System.Drawing.Point(6, 202)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(459, 49)
        Me.Panel4.TabIndex = 32
        '
        'Btn_ff4osch
        '
        Me.Btn_ff4osch.Location = New System.Drawing.Point(402, 23)
        Me.Btn_ff4osch.Name = "Btn_ff4osch"
        Me.Btn_ff4osch.Size = New System.Drawing.Size(49, 23)
        Me.Btn_ff4osch.TabIndex = 19
        Me.Btn_ff4osch.Text = "開　く"
        Me.Btn_ff4osch.UseVisualStyleBackColor = True
        '
        'Txb_FF4out
        '
        Me.Txb_FF4out.Location = New System.Drawing.Point(85, 25)
        Me.Txb_FF4out.Name = "Txb_FF4out"
        Me.Txb_FF4out.Size = New System.Drawing.Size(312, 19)
        Me.Txb_FF4out.TabIndex = 18
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(46, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 12)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "データ"
        '
        'Btn_ff4sch
        '
        Me.Btn_ff4sch.Location = New System.Drawing.Point(375, 1)
        Me.Btn_ff4sch.Name = "Btn_ff4sch"
        Me.Btn_ff4sch.Size = New System.Drawing.Size(75, 23)
        Me.Btn_ff4sch.TabIndex = 17
        Me.Btn_ff4sch.Text = "検　索"
        Me.Btn_ff4sch.UseVisualStyleBackColor = True
        '
        'Txb_FF4file
        '
        Me.Txb_FF4file.Location = New System.Drawing.Point(58, 3)
        Me.Txb_FF4file.Name = "Txb_FF4file"
        Me.Txb_FF4file.Size = New System.Drawing.Size(312, 19)
        Me.Txb_FF4file.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 12)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "様式４"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Btn_ff1osch)
        Me.Panel3.Controls.Add(Me.Txb_FF1out)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Btn_ff1sch)
        Me.Panel3.Controls.Add(Me.Txb_FF1file)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(6, 153)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(459, 49)
        Me.Panel3.TabIndex = 31
        '
        'Btn_ff1osch
        '
        Me.Btn_ff1osch.Location = New System.Drawing.Point(402, 22)
        Me.Btn_ff1osch.Name = "Btn_ff1osch"
        Me.Btn_ff1osch.Size = New System.Drawing.Size(49, 23)
        Me.Btn_ff1osch.TabIndex = 15
        Me.Btn_ff1osch.Text = "開　く"
        Me.Btn_ff1osch.UseVisualStyleBackColor = True
        '
        'Txb_FF1out
        '
        Me.Txb_FF1out.Location = New System.Drawing.Point(84, 24)
        Me.Txb_FF1out.Name = "Txb_FF1out"
        Me.Txb_FF1out.Size = New System.Drawing.Size(312, 19)
        Me.Txb_FF1out.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(45, 26)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 12)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "データ"
        '
        'Btn_ff1sch
        '
        Me.Btn_ff1sch.Location = New System.Drawing.Point(375, 0)
        Me.Btn_ff1sch.Name = "Btn_ff1sch"
        Me.Btn_ff1sch.Size = New System.Drawing.Size(75, 23)
        Me.Btn_ff1sch.TabIndex = 13
        Me.Btn_ff1sch.Text = "検　索"
        Me.Btn_ff1sch.UseVisualStyleBackColor = True
        '
        'Txb_FF1file
        '
        Me.Txb_FF1file.Location = New System.Drawing.Point(57, 2)
        Me.Txb_FF1file.Name = "Txb_FF1file"
        Me.Txb_FF1file.Size = New System.Drawing.Size(312, 19)
        Me.Txb_FF1file.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 12)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "様式１"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Btn_fosch)
        Me.Panel2.Controls.Add(Me.Txb_Fout)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Btn_fsch)
        Me.Panel2.Controls.Add(Me.Txb_Ffile)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(6, 104)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(459, 49)
        Me.Panel2.TabIndex = 30
        '
        'Btn_fosch
        '
        Me.Btn_fosch.Location = New System.Drawing.Point(402, 22)
        Me.Btn_fosch.Name = "Btn_fosch"
        Me.Btn_fosch.Size = New System.Drawing.Size(49, 23)
        Me.Btn_fosch.TabIndex = 11
        Me.Btn_fosch.Text = "開　く"
        Me.Btn_fosch.UseVisualStyleBackColor = True
        '
        'Txb_Fout
        '
        Me.Txb_Fout.Location = New System.Drawing.Point(84, 24)
        Me.Txb_Fout.Name = "Txb_Fout"
        Me.Txb_Fout.Size = New System.Drawing.Size(312, 19)
        Me.Txb_Fout.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(45, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 12)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "データ"
        '
        'Btn_fsch
        '
        Me.Btn_fsch.Location = New System.Drawing.Point(375, 0)
        Me.Btn_fsch.Name = "Btn_fsch"
        Me.Btn_fsch.Size = New System.Drawing.Size(75, 23)
        Me.Btn_fsch.TabIndex = 9
        Me.Btn_fsch.Text = "検　索"
        Me.Btn_fsch.UseVisualStyleBackColor = True
        '
        'Txb_Ffile
        '
        Me.Txb_Ffile.Location = New System.Drawing.Point(57, 2)
        Me.Txb_Ffile.Name = "Txb_Ffile"
        Me.Txb_Ffile.Size = New System.Drawing.Size(312, 19)
        Me.Txb_Ffile.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Ｆファイル"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Btn_eosch)
        Me.Panel1.Controls.Add(Me.Txb_Eout)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Btn_esch)
        Me.Panel1.Controls.Add(Me.Txb_Efile)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(6, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(459, 49)
        Me.Panel1.TabIndex = 29
        '
        'Btn_eosch
        '
        Me.Btn_eosch.Location = New System.Drawing.Point(402, 22)
        Me.Btn_eosch.Name = "Btn_eosch"
        Me.Btn_eosch.Size = New System.Drawing.Size(49, 23)
        Me.Btn_eosch.TabIndex = 7
        Me.Btn_eosch.Text = "開　く"
        Me.Btn_eosch.UseVisualStyleBackColor = True
        '
        'Txb_Eout
        '
        Me.Txb_Eout.Location = New System.Drawing.Point(84, 24)
        Me.Txb_Eout.Name = "Txb_Eout"
        Me.Txb_Eout.Size = New System.Drawing.Size(312, 19)
        Me.Txb_Eout.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(45, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(33, 12)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "データ"
        '
        'Btn_esch
        '
        Me.Btn_esch.Location = New System.Drawing.Point(375, 0)
        Me.Btn_esch.Name = "Btn_esch"
        Me.Btn_esch.Size = New System.Drawing.Size(75, 23)
        Me.Btn_esch.TabIndex = 5
        Me.Btn_esch.Text = "検　索"
        Me.Btn_esch.UseVisualStyleBackColor = True
        '
        'Txb_Efile
        '
        Me.Txb_Efile.Location = New System.Drawing.Point(57, 2)
        Me.Txb_Efile.Name = "Txb_Efile"
        Me.Txb_Efile.Size = New System.Drawing.Size(312, 19)
        Me.Txb_Efile.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 12)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Ｅファイル"
        '
        'Rtb_msg
        '
        Me.Rtb_msg.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Rtb_msg.Location = New System.Drawing.Point(3, 418)
        Me.Rtb_msg.Name = "Rtb_msg"
        Me.Rtb_msg.ReadOnly = True
        Me.Rtb_msg.Size = New System.Drawing.Size(462, 150)
        Me.Rtb_msg.TabIndex = 15
        Me.Rtb_msg.TabStop = False
        Me.Rtb_msg.Text = ""
        '
        'Txb_sinym
        '
        Me.Txb_sinym.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txb_sinym.Location = New System.Drawing.Point(66, 35)
        Me.Txb_sinym.MaxLength = 6
        Me.Txb_sinym.Name = "Txb_sinym"
        Me.Txb_sinym.Size = New System.Drawing.Size(50, 19)
        Me.Txb_sinym.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "診療年月"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.Btn_errdir)
        Me.TabPage2.Controls.Add(Me.Txb_errdir)
        Me.TabPage2.Controls.Add(Me.lbl)
        Me.TabPage2.Controls.Add(Me.Cbx_dblog)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.Btn_otdir)
        Me.TabPage2.Controls.Add(Me.Txb_otdir)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Btn_indir)
        Me.TabPage2.Controls.Add(Me.Txb_indir)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Btn_upini)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(470, 584)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "設定"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Btn_dtbl)
        Me.GroupBox6.Controls.Add(Me.Txb_dtbl)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.Btn_dfmtsch)
        Me.GroupBox6.Controls.Add(Me.Txb_dfmt)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.Btn_ddefsch)
        Me.GroupBox6.Controls.Add(Me.Txb_dstup)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 392)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(461, 76)
        Me.GroupBox6.TabIndex = 36
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Dファイル"
        '
        'Btn_dtbl
        '
        Me.Btn_dtbl.Location = New System.Drawing.Point(400, 9)
        Me.Btn_dtbl.Name = "Btn_dtbl"
        Me.Btn_dtbl.Size = New System.Drawing.Size(55, 20)
        Me.Btn_dtbl.TabIndex = 26
        Me.Btn_dtbl.Text = "検　索"
        Me.Btn_dtbl.UseVisualStyleBackColor = True
        Me.Btn_dtbl.Visible = False
        '
        'Txb_dtbl
        '
        Me.Txb_dtbl.Location = New System.Drawing.Point(64, 10)
        Me.Txb_dtbl.Name = "Txb_dtbl"
        Me.Txb_dtbl.Size = New System.Drawing.Size(331, 19)
        Me.Txb_dtbl.TabIndex = 25
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(20, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(43, 12)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "テーブル"
        '
        'Btn_dfmtsch
        '
        Me.Btn_dfmtsch.Location = New System.Drawing.Point(400, 49)
        Me.Btn_dfmtsch.Name = "Btn_dfmtsch"
        Me.Btn_dfmtsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_dfmtsch.TabIndex = 30
        Me.Btn_dfmtsch.Text = "検　索"
        Me.Btn_dfmtsch.UseVisualStyleBackColor = True
        '
        'Txb_dfmt
        '
        Me.Txb_dfmt.Location = New System.Drawing.Point(64, 50)
        Me.Txb_dfmt.Name = "Txb_dfmt"
        Me.Txb_dfmt.Size = New System.Drawing.Size(331, 19)
        Me.Txb_dfmt.TabIndex = 29
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 53)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(55, 12)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "フォーマット"
        '
        'Btn_ddefsch
        '
        Me.Btn_ddefsch.Location = New System.Drawing.Point(400, 29)
        Me.Btn_ddefsch.Name = "Btn_ddefsch"
        Me.Btn_ddefsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ddefsch.TabIndex = 28
        Me.Btn_ddefsch.Text = "検　索"
        Me.Btn_ddefsch.UseVisualStyleBackColor = True
        '
        'Txb_dstup
        '
        Me.Txb_dstup.Location = New System.Drawing.Point(64, 30)
        Me.Txb_dstup.Name = "Txb_dstup"
        Me.Txb_dstup.Size = New System.Drawing.Size(331, 19)
        Me.Txb_dstup.TabIndex = 27
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 33)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 12)
        Me.Label37.TabIndex = 20
        Me.Label37.Text = "形式定義"
        '
        'Btn_errdir
        '
        Me.Btn_errdir.Location = New System.Drawing.Point(412, 528)
        Me.Btn_errdir.Name = "Btn_errdir"
        Me.Btn_errdir.Size = New System.Drawing.Size(50, 23)
        Me.Btn_errdir.TabIndex = 40
        Me.Btn_errdir.Text = "検　索"
        Me.Btn_errdir.UseVisualStyleBackColor = True
        '
        'Txb_errdir
        '
        Me.Txb_errdir.Location = New System.Drawing.Point(75, 530)
        Me.Txb_errdir.Name = "Txb_errdir"
        Me.Txb_errdir.Size = New System.Drawing.Size(331, 19)
        Me.Txb_errdir.TabIndex = 39
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(13, 533)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(59, 12)
        Me.lbl.TabIndex = 38
        Me.lbl.Text = "ログ出力先"
        '
        'Cbx_dblog
        '
        Me.Cbx_dblog.AutoSize = True
        Me.Cbx_dblog.Location = New System.Drawing.Point(8, 515)
        Me.Cbx_dblog.Name = "Cbx_dblog"
        Me.Cbx_dblog.Size = New System.Drawing.Size(132, 16)
        Me.Cbx_dblog.TabIndex = 35
        Me.Cbx_dblog.Text = "データベースログを作成"
        Me.Cbx_dblog.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Location = New System.Drawing.Point(15, 558)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(361, 14)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = "入力した内容は更新ボタンが押さないと反映されないので注意！"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Btn_dpctbl)
        Me.GroupBox5.Controls.Add(Me.Txb_dpctbl)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Btn_dpcfmtsch)
        Me.GroupBox5.Controls.Add(Me.Txb_dpcfmt)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Btn_dpcdefsch)
        Me.GroupBox5.Controls.Add(Me.Txb_dpcstup)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 313)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(461, 76)
        Me.GroupBox5.TabIndex = 35
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "DPCコード"
        '
        'Btn_dpctbl
        '
        Me.Btn_dpctbl.Location = New System.Drawing.Point(400, 9)
        Me.Btn_dpctbl.Name = "Btn_dpctbl"
        Me.Btn_dpctbl.Size = New System.Drawing.Size(55, 20)
        Me.Btn_dpctbl.TabIndex = 26
        Me.Btn_dpctbl.Text = "検　索"
        Me.Btn_dpctbl.UseVisualStyleBackColor = True
        Me.Btn_dpctbl.Visible = False
        '
        'Txb_dpctbl
        '
        Me.Txb_dpctbl.Location = New System.Drawing.Point(64, 10)
        Me.Txb_dpctbl.Name = "Txb_dpctbl"
        Me.Txb_dpctbl.Size = New System.Drawing.Size(331, 19)
        Me.Txb_dpctbl.TabIndex = 25
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(20, 13)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 12)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "テーブル"
        '
        'Btn_dpcfmtsch
        '
        Me.Btn_dpcfmtsch.Location = New System.Drawing.Point(400, 49)
        Me.Btn_dpcfmtsch.Name = "Btn_dpcfmtsch"
        Me.Btn_dpcfmtsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_dpcfmtsch.TabIndex = 30
        Me.Btn_dpcfmtsch.Text = "検　索"
        Me.Btn_dpcfmtsch.UseVisualStyleBackColor = True
        '
        'Txb_dpcfmt
        '
        Me.Txb_dpcfmt.Location = New System.Drawing.Point(64, 50)
        Me.Txb_dpcfmt.Name = "Txb_dpcfmt"
        Me.Txb_dpcfmt.Size = New System.Drawing.Size(331, 19)
        Me.Txb_dpcfmt.TabIndex = 29
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 12)
        Me.Label27.TabIndex = 23
        Me.Label27.Text = "フォーマット"
        '
        'Btn_dpcdefsch
        '
        Me.Btn_dpcdefsch.Location = New System.Drawing.Point(400, 29)
        Me.Btn_dpcdefsch.Name = "Btn_dpcdefsch"
        Me.Btn_dpcdefsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_dpcdefsch.TabIndex = 28
        Me.Btn_dpcdefsch.Text = "検　索"
        Me.Btn_dpcdefsch.UseVisualStyleBackColor = True
        '
        'Txb_dpcstup
        '
        Me.Txb_dpcstup.Location = New System.Drawing.Point(64, 30)
        Me.Txb_dpcstup.Name = "Txb_dpcstup"
        Me.Txb_dpcstup.Size = New System.Drawing.Size(331, 19)
        Me.Txb_dpcstup.TabIndex = 27
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 33)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 12)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "形式定義"
        '
        'Btn_otdir
        '
        Me.Btn_otdir.Location = New System.Drawing.Point(412, 492)
        Me.Btn_otdir.Name = "Btn_otdir"
        Me.Btn_otdir.Size = New System.Drawing.Size(55, 20)
        Me.Btn_otdir.TabIndex = 34
        Me.Btn_otdir.Text = "検　索"
        Me.Btn_otdir.UseVisualStyleBackColor = True
        '
        'Txb_otdir
        '
        Me.Txb_otdir.Location = New System.Drawing.Point(75, 493)
        Me.Txb_otdir.Name = "Txb_otdir"
        Me.Txb_otdir.Size = New System.Drawing.Size(331, 19)
        Me.Txb_otdir.TabIndex = 33
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 493)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 12)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = "出力フォルダ"
        '
        'Btn_indir
        '
        Me.Btn_indir.Location = New System.Drawing.Point(412, 471)
        Me.Btn_indir.Name = "Btn_indir"
        Me.Btn_indir.Size = New System.Drawing.Size(55, 20)
        Me.Btn_indir.TabIndex = 32
        Me.Btn_indir.Text = "検　索"
        Me.Btn_indir.UseVisualStyleBackColor = True
        '
        'Txb_indir
        '
        Me.Txb_indir.Location = New System.Drawing.Point(75, 472)
        Me.Txb_indir.Name = "Txb_indir"
        Me.Txb_indir.Size = New System.Drawing.Size(331, 19)
        Me.Txb_indir.TabIndex = 31
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 472)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 12)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "入力フォルダ"
        '
        'Btn_upini
        '
        Me.Btn_upini.Location = New System.Drawing.Point(386, 558)
        Me.Btn_upini.Name = "Btn_upini"
        Me.Btn_upini.Size = New System.Drawing.Size(75, 24)
        Me.Btn_upini.TabIndex = 36
        Me.Btn_upini.Text = "更新"
        Me.Btn_upini.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Btn_ff4tbl)
        Me.GroupBox4.Controls.Add(Me.Txb_ff4tbl)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Btn_ff4fmtsch)
        Me.GroupBox4.Controls.Add(Me.Txb_ff4fmt)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Btn_ff4defsch)
        Me.GroupBox4.Controls.Add(Me.Txb_ff4stup)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 234)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(461, 76)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "様式４"
        '
        'Btn_ff4tbl
        '
        Me.Btn_ff4tbl.Location = New System.Drawing.Point(400, 9)
        Me.Btn_ff4tbl.Name = "Btn_ff4tbl"
        Me.Btn_ff4tbl.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ff4tbl.TabIndex = 20
        Me.Btn_ff4tbl.Text = "検　索"
        Me.Btn_ff4tbl.UseVisualStyleBackColor = True
        Me.Btn_ff4tbl.Visible = False
        '
        'Txb_ff4tbl
        '
        Me.Txb_ff4tbl.Location = New System.Drawing.Point(64, 10)
        Me.Txb_ff4tbl.Name = "Txb_ff4tbl"
        Me.Txb_ff4tbl.Size = New System.Drawing.Size(331, 19)
        Me.Txb_ff4tbl.TabIndex = 19
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 12)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "テーブル"
        '
        'Btn_ff4fmtsch
        '
        Me.Btn_ff4fmtsch.Location = New System.Drawing.Point(400, 49)
        Me.Btn_ff4fmtsch.Name = "Btn_ff4fmtsch"
        Me.Btn_ff4fmtsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ff4fmtsch.TabIndex = 24
        Me.Btn_ff4fmtsch.Text = "検　索"
        Me.Btn_ff4fmtsch.UseVisualStyleBackColor = True
        '
        'Txb_ff4fmt
        '
        Me.Txb_ff4fmt.Location = New System.Drawing.Point(64, 50)
        Me.Txb_ff4fmt.Name = "Txb_ff4fmt"
        Me.Txb_ff4fmt.Size = New System.Drawing.Size(331, 19)
        Me.Txb_ff4fmt.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 12)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "フォーマット"
        '
        'Btn_ff4defsch
        '
        Me.Btn_ff4defsch.Location = New System.Drawing.Point(400, 29)
        Me.Btn_ff4defsch.Name = "Btn_ff4defsch"
        Me.Btn_ff4defsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ff4defsch.TabIndex = 22
        Me.Btn_ff4defsch.Text = "検　索"
        Me.Btn_ff4defsch.UseVisualStyleBackColor = True
        '
        'Txb_ff4stup
        '
        Me.Txb_ff4stup.Location = New System.Drawing.Point(64, 30)
        Me.Txb_ff4stup.Name = "Txb_ff4stup"
        Me.Txb_ff4stup.Size = New System.Drawing.Size(331, 19)
        Me.Txb_ff4stup.TabIndex = 21
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "形式定義"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Btn_ff1tbl)
        Me.GroupBox3.Controls.Add(Me.Txb_ff1tbl)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Btn_ff1fmtsch)
        Me.GroupBox3.Controls.Add(Me.Txb_ff1fmt)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Btn_ff1defsch)
        Me.GroupBox3.Controls.Add(Me.Txb_ff1stup)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 156)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(461, 76)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "様式１"
        '
        'Btn_ff1tbl
        '
        Me.Btn_ff1tbl.Location = New System.Drawing.Point(400, 10)
        Me.Btn_ff1tbl.Name = "Btn_ff1tbl"
        Me.Btn_ff1tbl.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ff1tbl.TabIndex = 14
        Me.Btn_ff1tbl.Text = "検　索"
        Me.Btn_ff1tbl.UseVisualStyleBackColor = True
        Me.Btn_ff1tbl.Visible = False
        '
        'Txb_ff1tbl
        '
        Me.Txb_ff1tbl.Location = New System.Drawing.Point(64, 11)
        Me.Txb_ff1tbl.Name = "Txb_ff1tbl"
        Me.Txb_ff1tbl.Size = New System.Drawing.Size(331, 19)
        Me.Txb_ff1tbl.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 12)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "テーブル"
        '
        'Btn_ff1fmtsch
        '
        Me.Btn_ff1fmtsch.Location = New System.Drawing.Point(400, 50)
        Me.Btn_ff1fmtsch.Name = "Btn_ff1fmtsch"
        Me.Btn_ff1fmtsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ff1fmtsch.TabIndex = 18
        Me.Btn_ff1fmtsch.Text = "検　索"
        Me.Btn_ff1fmtsch.UseVisualStyleBackColor = True
        '
        'Txb_ff1fmt
        '
        Me.Txb_ff1fmt.Location = New System.Drawing.Point(64, 51)
        Me.Txb_ff1fmt.Name = "Txb_ff1fmt"
        Me.Txb_ff1fmt.Size = New System.Drawing.Size(331, 19)
        Me.Txb_ff1fmt.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 12)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "フォーマット"
        '
        'Btn_ff1defsch
        '
        Me.Btn_ff1defsch.Location = New System.Drawing.Point(400, 30)
        Me.Btn_ff1defsch.Name = "Btn_ff1defsch"
        Me.Btn_ff1defsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ff1defsch.TabIndex = 16
        Me.Btn_ff1defsch.Text = "検　索"
        Me.Btn_ff1defsch.UseVisualStyleBackColor = True
        '
        'Txb_ff1stup
        '
        Me.Txb_ff1stup.Location = New System.Drawing.Point(64, 31)
        Me.Txb_ff1stup.Name = "Txb_ff1stup"
        Me.Txb_ff1stup.Size = New System.Drawing.Size(331, 19)
        Me.Txb_ff1stup.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "形式定義"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_ftbl)
        Me.GroupBox2.Controls.Add(Me.Txb_ftbl)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Btn_ffmtsch)
        Me.GroupBox2.Controls.Add(Me.Txb_ffmt)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Btn_fdefsch)
        Me.GroupBox2.Controls.Add(Me.Txb_fstup)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(461, 76)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ｆファイル"
        '
        'Btn_ftbl
        '
        Me.Btn_ftbl.Location = New System.Drawing.Point(401, 9)
        Me.Btn_ftbl.Name = "Btn_ftbl"
        Me.Btn_ftbl.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ftbl.TabIndex = 8
        Me.Btn_ftbl.Text = "検　索"
        Me.Btn_ftbl.UseVisualStyleBackColor = True
        Me.Btn_ftbl.Visible = False
        '
        'Txb_ftbl
        '
        Me.Txb_ftbl.Location = New System.Drawing.Point(64, 11)
        Me.Txb_ftbl.Name = "Txb_ftbl"
        Me.Txb_ftbl.Size = New System.Drawing.Size(331, 19)
        Me.Txb_ftbl.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 12)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "テーブル"
        '
        'Btn_ffmtsch
        '
        Me.Btn_ffmtsch.Location = New System.Drawing.Point(401, 49)
        Me.Btn_ffmtsch.Name = "Btn_ffmtsch"
        Me.Btn_ffmtsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_ffmtsch.TabIndex = 12
        Me.Btn_ffmtsch.Text = "検　索"
        Me.Btn_ffmtsch.UseVisualStyleBackColor = True
        '
        'Txb_ffmt
        '
        Me.Txb_ffmt.Location = New System.Drawing.Point(64, 51)
        Me.Txb_ffmt.Name = "Txb_ffmt"
        Me.Txb_ffmt.Size = New System.Drawing.Size(331, 19)
        Me.Txb_ffmt.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 12)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "フォーマット"
        '
        'Btn_fdefsch
        '
        Me.Btn_fdefsch.Location = New System.Drawing.Point(401, 30)
        Me.Btn_fdefsch.Name = "Btn_fdefsch"
        Me.Btn_fdefsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_fdefsch.TabIndex = 10
        Me.Btn_fdefsch.Text = "検　索"
        Me.Btn_fdefsch.UseVisualStyleBackColor = True
        '
        'Txb_fstup
        '
        Me.Txb_fstup.Location = New System.Drawing.Point(64, 31)
        Me.Txb_fstup.Name = "Txb_fstup"
        Me.Txb_fstup.Size = New System.Drawing.Size(331, 19)
        Me.Txb_fstup.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "形式定義"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Btn_etbl)
        Me.GroupBox1.Controls.Add(Me.Txb_etbl)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Btn_efmtsch)
        Me.GroupBox1.Controls.Add(Me.Txb_efmt)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Btn_edefsch)
        Me.GroupBox1.Controls.Add(Me.Txb_estup)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(461, 76)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ｅファイル"
        '
        'Btn_etbl
        '
        Me.Btn_etbl.Location = New System.Drawing.Point(401, 10)
        Me.Btn_etbl.Name = "Btn_etbl"
        Me.Btn_etbl.Size = New System.Drawing.Size(55, 20)
        Me.Btn_etbl.TabIndex = 2
        Me.Btn_etbl.Text = "検　索"
        Me.Btn_etbl.UseVisualStyleBackColor = True
        Me.Btn_etbl.Visible = False
        '
        'Txb_etbl
        '
        Me.Txb_etbl.Location = New System.Drawing.Point(64, 11)
        Me.Txb_etbl.Name = "Txb_etbl"
        Me.Txb_etbl.Size = New System.Drawing.Size(331, 19)
        Me.Txb_etbl.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 12)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "テーブル"
        '
        'Btn_efmtsch
        '
        Me.Btn_efmtsch.Location = New System.Drawing.Point(401, 52)
        Me.Btn_efmtsch.Name = "Btn_efmtsch"
        Me.Btn_efmtsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_efmtsch.TabIndex = 6
        Me.Btn_efmtsch.Text = "検　索"
        Me.Btn_efmtsch.UseVisualStyleBackColor = True
        '
        'Txb_efmt
        '
        Me.Txb_efmt.Location = New System.Drawing.Point(64, 53)
        Me.Txb_efmt.Name = "Txb_efmt"
        Me.Txb_efmt.Size = New System.Drawing.Size(331, 19)
        Me.Txb_efmt.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "フォーマット"
        '
        'Btn_edefsch
        '
        Me.Btn_edefsch.Location = New System.Drawing.Point(401, 31)
        Me.Btn_edefsch.Name = "Btn_edefsch"
        Me.Btn_edefsch.Size = New System.Drawing.Size(55, 20)
        Me.Btn_edefsch.TabIndex = 4
        Me.Btn_edefsch.Text = "検　索"
        Me.Btn_edefsch.UseVisualStyleBackColor = True
        '
        'Txb_estup
        '
        Me.Txb_estup.Location = New System.Drawing.Point(64, 32)
        Me.Txb_estup.Name = "Txb_estup"
        Me.Txb_estup.Size = New System.Drawing.Size(331, 19)
        Me.Txb_estup.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "形式定義"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 613)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "ＤＰＣデータローダ"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
