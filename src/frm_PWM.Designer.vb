Partial Class frm_PWM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PWM))
        Me.btn_Close = New System.Windows.Forms.Button
        Me.swf_OUTA = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_OUTB = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_OUTD = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_OUTC = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_SR2 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_SR1 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ckbx_DA = New System.Windows.Forms.CheckBox
        Me.ckbx_DB = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ckbx_DC = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ckbx_DD = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ckbx_D1 = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.ckbx_D2 = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lbl_AR = New System.Windows.Forms.Label
        Me.lbl_AF = New System.Windows.Forms.Label
        Me.lbl_BF = New System.Windows.Forms.Label
        Me.lbl_BR = New System.Windows.Forms.Label
        Me.lbl_CF = New System.Windows.Forms.Label
        Me.lbl_CR = New System.Windows.Forms.Label
        Me.lbl_DF = New System.Windows.Forms.Label
        Me.lbl_DR = New System.Windows.Forms.Label
        Me.lbl_1F = New System.Windows.Forms.Label
        Me.lbl_1R = New System.Windows.Forms.Label
        Me.lbl_2F = New System.Windows.Forms.Label
        Me.lbl_2R = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.lbl_SF = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.cmb_VSBT = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.ckbx_2FVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_2FVS = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.ckbx_2RVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_2RVS = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.ckbx_1FVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_1FVS = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.ckbx_1RVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_1RVS = New System.Windows.Forms.CheckBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.ckbx_DFVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_DFVS = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.ckbx_DRVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_DRVS = New System.Windows.Forms.CheckBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.ckbx_CFVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_CFVS = New System.Windows.Forms.CheckBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.ckbx_CRVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_CRVS = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.ckbx_BFVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_BFVS = New System.Windows.Forms.CheckBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.ckbx_BRVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_BRVS = New System.Windows.Forms.CheckBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.ckbx_AFVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_AFVS = New System.Windows.Forms.CheckBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.ckbx_ARVSN = New System.Windows.Forms.CheckBox
        Me.ckbx_ARVS = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox38 = New System.Windows.Forms.GroupBox
        Me.cmb_duty_cycle = New System.Windows.Forms.ComboBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.cmb_dly = New System.Windows.Forms.ComboBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.lbl_deltaT = New System.Windows.Forms.Label
        Me.cmb_DeltaT2 = New System.Windows.Forms.ComboBox
        Me.cmb_DeltaT1 = New System.Windows.Forms.ComboBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_ts = New System.Windows.Forms.ComboBox
        Me.ckbx_PulseSkip = New System.Windows.Forms.CheckBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.cmb_Freq = New System.Windows.Forms.ComboBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.cmb_ModH = New System.Windows.Forms.ComboBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.ckbx_Full_Bridge = New System.Windows.Forms.CheckBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.rdbtn_RALDAREN = New System.Windows.Forms.RadioButton
        Me.rdbtn_Device = New System.Windows.Forms.RadioButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.ckbx_2TFMN = New System.Windows.Forms.CheckBox
        Me.ckbx_2TFM = New System.Windows.Forms.CheckBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.ckbx_2TRMN = New System.Windows.Forms.CheckBox
        Me.ckbx_2TRM = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.ckbx_1TFMN = New System.Windows.Forms.CheckBox
        Me.ckbx_1TFM = New System.Windows.Forms.CheckBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.ckbx_1TRMN = New System.Windows.Forms.CheckBox
        Me.ckbx_1TRM = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.ckbx_DTFMN = New System.Windows.Forms.CheckBox
        Me.ckbx_DTFM = New System.Windows.Forms.CheckBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.ckbx_DTRMN = New System.Windows.Forms.CheckBox
        Me.ckbx_DTRM = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ckbx_CTFMN = New System.Windows.Forms.CheckBox
        Me.ckbx_CTFM = New System.Windows.Forms.CheckBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.ckbx_CTRMN = New System.Windows.Forms.CheckBox
        Me.ckbx_CTRM = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ckbx_BTFMN = New System.Windows.Forms.CheckBox
        Me.ckbx_BTFM = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.ckbx_BTRMN = New System.Windows.Forms.CheckBox
        Me.ckbx_BTRM = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ckbx_ATFMN = New System.Windows.Forms.CheckBox
        Me.ckbx_ATFM = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.ckbx_ATRMN = New System.Windows.Forms.CheckBox
        Me.ckbx_ATRM = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ckbx_O6 = New System.Windows.Forms.CheckBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.ckbx_O5 = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.ckbx_O4 = New System.Windows.Forms.CheckBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.ckbx_O3 = New System.Windows.Forms.CheckBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.ckbx_O2 = New System.Windows.Forms.CheckBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.ckbx_O1 = New System.Windows.Forms.CheckBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.ckbx_2FBOP = New System.Windows.Forms.CheckBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.ckbx_1FBOP = New System.Windows.Forms.CheckBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.ckbx_DFBOP = New System.Windows.Forms.CheckBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.ckbx_CFBOP = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.ckbx_BFBOP = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.ckbx_AFBOP = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.cmb_S2_TF = New System.Windows.Forms.ComboBox
        Me.cmb_S2_TR = New System.Windows.Forms.ComboBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.ckb_S2_TF = New System.Windows.Forms.CheckBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.ckb_S2_TR = New System.Windows.Forms.CheckBox
        Me.GroupBox33 = New System.Windows.Forms.GroupBox
        Me.cmb_S1_TF = New System.Windows.Forms.ComboBox
        Me.cmb_S1_TR = New System.Windows.Forms.ComboBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.ckb_S1_TF = New System.Windows.Forms.CheckBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.ckb_S1_TR = New System.Windows.Forms.CheckBox
        Me.GroupBox34 = New System.Windows.Forms.GroupBox
        Me.cmb_D_TF = New System.Windows.Forms.ComboBox
        Me.cmb_D_TR = New System.Windows.Forms.ComboBox
        Me.ckb_D_TF = New System.Windows.Forms.CheckBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.ckb_D_TR = New System.Windows.Forms.CheckBox
        Me.GroupBox35 = New System.Windows.Forms.GroupBox
        Me.cmb_C_TF = New System.Windows.Forms.ComboBox
        Me.cmb_C_TR = New System.Windows.Forms.ComboBox
        Me.ckb_C_TF = New System.Windows.Forms.CheckBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.ckb_C_TR = New System.Windows.Forms.CheckBox
        Me.GroupBox36 = New System.Windows.Forms.GroupBox
        Me.cmb_B_TF = New System.Windows.Forms.ComboBox
        Me.cmb_B_TR = New System.Windows.Forms.ComboBox
        Me.ckb_B_TF = New System.Windows.Forms.CheckBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.ckb_B_TR = New System.Windows.Forms.CheckBox
        Me.GroupBox37 = New System.Windows.Forms.GroupBox
        Me.cmb_A_TF = New System.Windows.Forms.ComboBox
        Me.cmb_A_TR = New System.Windows.Forms.ComboBox
        Me.ckb_A_TF = New System.Windows.Forms.CheckBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.ckb_A_TR = New System.Windows.Forms.CheckBox
        Me.btn_Apply = New System.Windows.Forms.Button
        Me.btn_Reset = New System.Windows.Forms.Button
        Me.btn_ADT = New System.Windows.Forms.Button
        Me.lbl_ARM = New System.Windows.Forms.Label
        Me.lbl_AFM = New System.Windows.Forms.Label
        Me.lbl_BFM = New System.Windows.Forms.Label
        Me.lbl_BRM = New System.Windows.Forms.Label
        Me.lbl_CFM = New System.Windows.Forms.Label
        Me.lbl_CRM = New System.Windows.Forms.Label
        Me.lbl_DFM = New System.Windows.Forms.Label
        Me.lbl_DRM = New System.Windows.Forms.Label
        Me.lbl_1FM = New System.Windows.Forms.Label
        Me.lbl_1RM = New System.Windows.Forms.Label
        Me.lbl_2FM = New System.Windows.Forms.Label
        Me.lbl_2RM = New System.Windows.Forms.Label
        CType(Me.swf_OUTA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_OUTB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_OUTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_OUTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_SR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_SR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Close
        '
        Me.btn_Close.BackColor = System.Drawing.Color.Transparent
        Me.btn_Close.BackgroundImage = CType(resources.GetObject("btn_Close.BackgroundImage"), System.Drawing.Image)
        Me.btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Close.FlatAppearance.BorderSize = 0
        Me.btn_Close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_Close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Close.ForeColor = System.Drawing.Color.White
        Me.btn_Close.Location = New System.Drawing.Point(954, 11)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(31, 31)
        Me.btn_Close.TabIndex = 4
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'swf_OUTA
        '
        Me.swf_OUTA.Enabled = True
        Me.swf_OUTA.Location = New System.Drawing.Point(80, 27)
        Me.swf_OUTA.Name = "swf_OUTA"
        Me.swf_OUTA.OcxState = CType(resources.GetObject("swf_OUTA.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_OUTA.Size = New System.Drawing.Size(466, 60)
        Me.swf_OUTA.TabIndex = 5
        '
        'swf_OUTB
        '
        Me.swf_OUTB.Enabled = True
        Me.swf_OUTB.Location = New System.Drawing.Point(80, 101)
        Me.swf_OUTB.Name = "swf_OUTB"
        Me.swf_OUTB.OcxState = CType(resources.GetObject("swf_OUTB.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_OUTB.Size = New System.Drawing.Size(466, 60)
        Me.swf_OUTB.TabIndex = 6
        '
        'swf_OUTD
        '
        Me.swf_OUTD.Enabled = True
        Me.swf_OUTD.Location = New System.Drawing.Point(80, 249)
        Me.swf_OUTD.Name = "swf_OUTD"
        Me.swf_OUTD.OcxState = CType(resources.GetObject("swf_OUTD.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_OUTD.Size = New System.Drawing.Size(466, 60)
        Me.swf_OUTD.TabIndex = 8
        '
        'swf_OUTC
        '
        Me.swf_OUTC.Enabled = True
        Me.swf_OUTC.Location = New System.Drawing.Point(80, 175)
        Me.swf_OUTC.Name = "swf_OUTC"
        Me.swf_OUTC.OcxState = CType(resources.GetObject("swf_OUTC.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_OUTC.Size = New System.Drawing.Size(466, 60)
        Me.swf_OUTC.TabIndex = 7
        '
        'swf_SR2
        '
        Me.swf_SR2.Enabled = True
        Me.swf_SR2.Location = New System.Drawing.Point(80, 397)
        Me.swf_SR2.Name = "swf_SR2"
        Me.swf_SR2.OcxState = CType(resources.GetObject("swf_SR2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_SR2.Size = New System.Drawing.Size(466, 60)
        Me.swf_SR2.TabIndex = 10
        '
        'swf_SR1
        '
        Me.swf_SR1.Enabled = True
        Me.swf_SR1.Location = New System.Drawing.Point(80, 323)
        Me.swf_SR1.Name = "swf_SR1"
        Me.swf_SR1.OcxState = CType(resources.GetObject("swf_SR1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_SR1.Size = New System.Drawing.Size(466, 60)
        Me.swf_SR1.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(30, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "OUTA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(30, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "OUTB"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(30, 274)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "OUTD"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Location = New System.Drawing.Point(30, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "OUTC"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(30, 422)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "SR2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(30, 348)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "SR1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(75, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 12)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "TR"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(75, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 12)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "TF"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(74, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 12)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Disable"
        '
        'ckbx_DA
        '
        Me.ckbx_DA.AutoSize = True
        Me.ckbx_DA.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DA.Location = New System.Drawing.Point(118, 30)
        Me.ckbx_DA.Name = "ckbx_DA"
        Me.ckbx_DA.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DA.TabIndex = 22
        Me.ckbx_DA.UseVisualStyleBackColor = False
        '
        'ckbx_DB
        '
        Me.ckbx_DB.AutoSize = True
        Me.ckbx_DB.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DB.Location = New System.Drawing.Point(118, 104)
        Me.ckbx_DB.Name = "ckbx_DB"
        Me.ckbx_DB.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DB.TabIndex = 26
        Me.ckbx_DB.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(74, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 12)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Disable"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(75, 137)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 12)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "TF"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(75, 123)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 12)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "TR"
        '
        'ckbx_DC
        '
        Me.ckbx_DC.AutoSize = True
        Me.ckbx_DC.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DC.Location = New System.Drawing.Point(118, 178)
        Me.ckbx_DC.Name = "ckbx_DC"
        Me.ckbx_DC.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DC.TabIndex = 30
        Me.ckbx_DC.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(74, 178)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 12)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Disable"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(75, 211)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 12)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "TF"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(75, 197)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 12)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "TR"
        '
        'ckbx_DD
        '
        Me.ckbx_DD.AutoSize = True
        Me.ckbx_DD.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DD.Location = New System.Drawing.Point(118, 252)
        Me.ckbx_DD.Name = "ckbx_DD"
        Me.ckbx_DD.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DD.TabIndex = 34
        Me.ckbx_DD.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(74, 252)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 12)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Disable"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(75, 285)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(18, 12)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "TF"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(75, 271)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 12)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "TR"
        '
        'ckbx_D1
        '
        Me.ckbx_D1.AutoSize = True
        Me.ckbx_D1.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_D1.Location = New System.Drawing.Point(118, 326)
        Me.ckbx_D1.Name = "ckbx_D1"
        Me.ckbx_D1.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_D1.TabIndex = 38
        Me.ckbx_D1.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(74, 326)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 12)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "Disable"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(75, 359)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(18, 12)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "TF"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(75, 345)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 12)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "TR"
        '
        'ckbx_D2
        '
        Me.ckbx_D2.AutoSize = True
        Me.ckbx_D2.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_D2.Location = New System.Drawing.Point(118, 400)
        Me.ckbx_D2.Name = "ckbx_D2"
        Me.ckbx_D2.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_D2.TabIndex = 42
        Me.ckbx_D2.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(74, 400)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 12)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "Disable"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(75, 433)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(18, 12)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "TF"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(75, 419)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(19, 12)
        Me.Label25.TabIndex = 39
        Me.Label25.Text = "TR"
        '
        'lbl_AR
        '
        Me.lbl_AR.AutoSize = True
        Me.lbl_AR.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_AR.Location = New System.Drawing.Point(545, 49)
        Me.lbl_AR.Name = "lbl_AR"
        Me.lbl_AR.Size = New System.Drawing.Size(74, 12)
        Me.lbl_AR.TabIndex = 47
        Me.lbl_AR.Text = "TR = 30.45 us"
        '
        'lbl_AF
        '
        Me.lbl_AF.AutoSize = True
        Me.lbl_AF.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_AF.Location = New System.Drawing.Point(545, 63)
        Me.lbl_AF.Name = "lbl_AF"
        Me.lbl_AF.Size = New System.Drawing.Size(73, 12)
        Me.lbl_AF.TabIndex = 48
        Me.lbl_AF.Text = "TF = 47.45 us"
        '
        'lbl_BF
        '
        Me.lbl_BF.AutoSize = True
        Me.lbl_BF.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_BF.Location = New System.Drawing.Point(544, 137)
        Me.lbl_BF.Name = "lbl_BF"
        Me.lbl_BF.Size = New System.Drawing.Size(73, 12)
        Me.lbl_BF.TabIndex = 50
        Me.lbl_BF.Text = "TF = 47.45 us"
        '
        'lbl_BR
        '
        Me.lbl_BR.AutoSize = True
        Me.lbl_BR.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_BR.Location = New System.Drawing.Point(544, 123)
        Me.lbl_BR.Name = "lbl_BR"
        Me.lbl_BR.Size = New System.Drawing.Size(74, 12)
        Me.lbl_BR.TabIndex = 49
        Me.lbl_BR.Text = "TR = 30.45 us"
        '
        'lbl_CF
        '
        Me.lbl_CF.AutoSize = True
        Me.lbl_CF.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_CF.Location = New System.Drawing.Point(543, 211)
        Me.lbl_CF.Name = "lbl_CF"
        Me.lbl_CF.Size = New System.Drawing.Size(73, 12)
        Me.lbl_CF.TabIndex = 52
        Me.lbl_CF.Text = "TF = 47.45 us"
        '
        'lbl_CR
        '
        Me.lbl_CR.AutoSize = True
        Me.lbl_CR.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_CR.Location = New System.Drawing.Point(543, 197)
        Me.lbl_CR.Name = "lbl_CR"
        Me.lbl_CR.Size = New System.Drawing.Size(74, 12)
        Me.lbl_CR.TabIndex = 51
        Me.lbl_CR.Text = "TR = 30.45 us"
        '
        'lbl_DF
        '
        Me.lbl_DF.AutoSize = True
        Me.lbl_DF.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_DF.Location = New System.Drawing.Point(542, 285)
        Me.lbl_DF.Name = "lbl_DF"
        Me.lbl_DF.Size = New System.Drawing.Size(73, 12)
        Me.lbl_DF.TabIndex = 54
        Me.lbl_DF.Text = "TF = 47.45 us"
        '
        'lbl_DR
        '
        Me.lbl_DR.AutoSize = True
        Me.lbl_DR.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_DR.Location = New System.Drawing.Point(542, 271)
        Me.lbl_DR.Name = "lbl_DR"
        Me.lbl_DR.Size = New System.Drawing.Size(74, 12)
        Me.lbl_DR.TabIndex = 53
        Me.lbl_DR.Text = "TR = 30.45 us"
        '
        'lbl_1F
        '
        Me.lbl_1F.AutoSize = True
        Me.lbl_1F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_1F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_1F.Location = New System.Drawing.Point(543, 359)
        Me.lbl_1F.Name = "lbl_1F"
        Me.lbl_1F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_1F.TabIndex = 56
        Me.lbl_1F.Text = "TF = 47.45 us"
        '
        'lbl_1R
        '
        Me.lbl_1R.AutoSize = True
        Me.lbl_1R.BackColor = System.Drawing.Color.Transparent
        Me.lbl_1R.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_1R.Location = New System.Drawing.Point(543, 345)
        Me.lbl_1R.Name = "lbl_1R"
        Me.lbl_1R.Size = New System.Drawing.Size(74, 12)
        Me.lbl_1R.TabIndex = 55
        Me.lbl_1R.Text = "TR = 30.45 us"
        '
        'lbl_2F
        '
        Me.lbl_2F.AutoSize = True
        Me.lbl_2F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_2F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_2F.Location = New System.Drawing.Point(542, 433)
        Me.lbl_2F.Name = "lbl_2F"
        Me.lbl_2F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_2F.TabIndex = 58
        Me.lbl_2F.Text = "TF = 47.45 us"
        '
        'lbl_2R
        '
        Me.lbl_2R.AutoSize = True
        Me.lbl_2R.BackColor = System.Drawing.Color.Transparent
        Me.lbl_2R.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_2R.Location = New System.Drawing.Point(542, 419)
        Me.lbl_2R.Name = "lbl_2R"
        Me.lbl_2R.Size = New System.Drawing.Size(74, 12)
        Me.lbl_2R.TabIndex = 57
        Me.lbl_2R.Text = "TR = 30.45 us"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(132, 448)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(11, 12)
        Me.Label43.TabIndex = 61
        Me.Label43.Text = "0"
        '
        'lbl_SF
        '
        Me.lbl_SF.AutoSize = True
        Me.lbl_SF.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_SF.Location = New System.Drawing.Point(313, 448)
        Me.lbl_SF.Name = "lbl_SF"
        Me.lbl_SF.Size = New System.Drawing.Size(54, 12)
        Me.lbl_SF.TabIndex = 63
        Me.lbl_SF.Text = "57.896 us"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox11)
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.TabPage3.Controls.Add(Me.GroupBox13)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Location = New System.Drawing.Point(4, 58)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(286, 428)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Volt Second Balance"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label73)
        Me.GroupBox15.Controls.Add(Me.cmb_VSBT)
        Me.GroupBox15.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(276, 39)
        Me.GroupBox15.TabIndex = 54
        Me.GroupBox15.TabStop = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(10, 16)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(161, 13)
        Me.Label73.TabIndex = 1
        Me.Label73.Text = "Volt Second Modulation ( + - ns )"
        '
        'cmb_VSBT
        '
        Me.cmb_VSBT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_VSBT.FormattingEnabled = True
        Me.cmb_VSBT.Items.AddRange(New Object() {"80", "160"})
        Me.cmb_VSBT.Location = New System.Drawing.Point(186, 12)
        Me.cmb_VSBT.Name = "cmb_VSBT"
        Me.cmb_VSBT.Size = New System.Drawing.Size(72, 21)
        Me.cmb_VSBT.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.ckbx_2FVSN)
        Me.GroupBox3.Controls.Add(Me.ckbx_2FVS)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.ckbx_2RVSN)
        Me.GroupBox3.Controls.Add(Me.ckbx_2RVS)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 360)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(276, 54)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(2, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(31, 13)
        Me.Label36.TabIndex = 47
        Me.Label36.Text = "SR2"
        '
        'ckbx_2FVSN
        '
        Me.ckbx_2FVSN.AutoSize = True
        Me.ckbx_2FVSN.Location = New System.Drawing.Point(181, 32)
        Me.ckbx_2FVSN.Name = "ckbx_2FVSN"
        Me.ckbx_2FVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_2FVSN.TabIndex = 46
        Me.ckbx_2FVSN.Text = "Negative VSB"
        Me.ckbx_2FVSN.UseVisualStyleBackColor = True
        '
        'ckbx_2FVS
        '
        Me.ckbx_2FVS.AutoSize = True
        Me.ckbx_2FVS.Location = New System.Drawing.Point(67, 32)
        Me.ckbx_2FVS.Name = "ckbx_2FVS"
        Me.ckbx_2FVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_2FVS.TabIndex = 45
        Me.ckbx_2FVS.Text = "VS Balance"
        Me.ckbx_2FVS.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(45, 35)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(18, 12)
        Me.Label37.TabIndex = 44
        Me.Label37.Text = "TF"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(45, 19)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(19, 12)
        Me.Label38.TabIndex = 43
        Me.Label38.Text = "TR"
        '
        'ckbx_2RVSN
        '
        Me.ckbx_2RVSN.AutoSize = True
        Me.ckbx_2RVSN.Location = New System.Drawing.Point(181, 16)
        Me.ckbx_2RVSN.Name = "ckbx_2RVSN"
        Me.ckbx_2RVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_2RVSN.TabIndex = 41
        Me.ckbx_2RVSN.Text = "Negative VSB"
        Me.ckbx_2RVSN.UseVisualStyleBackColor = True
        '
        'ckbx_2RVS
        '
        Me.ckbx_2RVS.AutoSize = True
        Me.ckbx_2RVS.Location = New System.Drawing.Point(67, 16)
        Me.ckbx_2RVS.Name = "ckbx_2RVS"
        Me.ckbx_2RVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_2RVS.TabIndex = 40
        Me.ckbx_2RVS.Text = "VS Balance"
        Me.ckbx_2RVS.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.ckbx_1FVSN)
        Me.GroupBox4.Controls.Add(Me.ckbx_1FVS)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.ckbx_1RVSN)
        Me.GroupBox4.Controls.Add(Me.ckbx_1RVS)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 298)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(276, 54)
        Me.GroupBox4.TabIndex = 51
        Me.GroupBox4.TabStop = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(2, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 47
        Me.Label39.Text = "SR1"
        '
        'ckbx_1FVSN
        '
        Me.ckbx_1FVSN.AutoSize = True
        Me.ckbx_1FVSN.Location = New System.Drawing.Point(181, 32)
        Me.ckbx_1FVSN.Name = "ckbx_1FVSN"
        Me.ckbx_1FVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_1FVSN.TabIndex = 46
        Me.ckbx_1FVSN.Text = "Negative VSB"
        Me.ckbx_1FVSN.UseVisualStyleBackColor = True
        '
        'ckbx_1FVS
        '
        Me.ckbx_1FVS.AutoSize = True
        Me.ckbx_1FVS.Location = New System.Drawing.Point(67, 32)
        Me.ckbx_1FVS.Name = "ckbx_1FVS"
        Me.ckbx_1FVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_1FVS.TabIndex = 45
        Me.ckbx_1FVS.Text = "VS Balance"
        Me.ckbx_1FVS.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(45, 35)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(18, 12)
        Me.Label40.TabIndex = 44
        Me.Label40.Text = "TF"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(45, 19)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(19, 12)
        Me.Label41.TabIndex = 43
        Me.Label41.Text = "TR"
        '
        'ckbx_1RVSN
        '
        Me.ckbx_1RVSN.AutoSize = True
        Me.ckbx_1RVSN.Location = New System.Drawing.Point(181, 16)
        Me.ckbx_1RVSN.Name = "ckbx_1RVSN"
        Me.ckbx_1RVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_1RVSN.TabIndex = 41
        Me.ckbx_1RVSN.Text = "Negative VSB"
        Me.ckbx_1RVSN.UseVisualStyleBackColor = True
        '
        'ckbx_1RVS
        '
        Me.ckbx_1RVS.AutoSize = True
        Me.ckbx_1RVS.Location = New System.Drawing.Point(67, 16)
        Me.ckbx_1RVS.Name = "ckbx_1RVS"
        Me.ckbx_1RVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_1RVS.TabIndex = 40
        Me.ckbx_1RVS.Text = "VS Balance"
        Me.ckbx_1RVS.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.ckbx_DFVSN)
        Me.GroupBox11.Controls.Add(Me.ckbx_DFVS)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.Label63)
        Me.GroupBox11.Controls.Add(Me.ckbx_DRVSN)
        Me.GroupBox11.Controls.Add(Me.ckbx_DRVS)
        Me.GroupBox11.Location = New System.Drawing.Point(5, 236)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(276, 54)
        Me.GroupBox11.TabIndex = 50
        Me.GroupBox11.TabStop = False
        '
        'ckbx_DFVSN
        '
        Me.ckbx_DFVSN.AutoSize = True
        Me.ckbx_DFVSN.Location = New System.Drawing.Point(181, 32)
        Me.ckbx_DFVSN.Name = "ckbx_DFVSN"
        Me.ckbx_DFVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_DFVSN.TabIndex = 46
        Me.ckbx_DFVSN.Text = "Negative VSB"
        Me.ckbx_DFVSN.UseVisualStyleBackColor = True
        '
        'ckbx_DFVS
        '
        Me.ckbx_DFVS.AutoSize = True
        Me.ckbx_DFVS.Location = New System.Drawing.Point(67, 32)
        Me.ckbx_DFVS.Name = "ckbx_DFVS"
        Me.ckbx_DFVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_DFVS.TabIndex = 45
        Me.ckbx_DFVS.Text = "VS Balance"
        Me.ckbx_DFVS.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(45, 35)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(18, 12)
        Me.Label42.TabIndex = 44
        Me.Label42.Text = "TF"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(45, 19)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(19, 12)
        Me.Label46.TabIndex = 43
        Me.Label46.Text = "TR"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label63.Location = New System.Drawing.Point(2, 24)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(42, 13)
        Me.Label63.TabIndex = 42
        Me.Label63.Text = "OUTD"
        '
        'ckbx_DRVSN
        '
        Me.ckbx_DRVSN.AutoSize = True
        Me.ckbx_DRVSN.Location = New System.Drawing.Point(181, 16)
        Me.ckbx_DRVSN.Name = "ckbx_DRVSN"
        Me.ckbx_DRVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_DRVSN.TabIndex = 41
        Me.ckbx_DRVSN.Text = "Negative VSB"
        Me.ckbx_DRVSN.UseVisualStyleBackColor = True
        '
        'ckbx_DRVS
        '
        Me.ckbx_DRVS.AutoSize = True
        Me.ckbx_DRVS.Location = New System.Drawing.Point(67, 16)
        Me.ckbx_DRVS.Name = "ckbx_DRVS"
        Me.ckbx_DRVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_DRVS.TabIndex = 40
        Me.ckbx_DRVS.Text = "VS Balance"
        Me.ckbx_DRVS.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.ckbx_CFVSN)
        Me.GroupBox12.Controls.Add(Me.ckbx_CFVS)
        Me.GroupBox12.Controls.Add(Me.Label64)
        Me.GroupBox12.Controls.Add(Me.Label65)
        Me.GroupBox12.Controls.Add(Me.Label66)
        Me.GroupBox12.Controls.Add(Me.ckbx_CRVSN)
        Me.GroupBox12.Controls.Add(Me.ckbx_CRVS)
        Me.GroupBox12.Location = New System.Drawing.Point(5, 174)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(276, 54)
        Me.GroupBox12.TabIndex = 49
        Me.GroupBox12.TabStop = False
        '
        'ckbx_CFVSN
        '
        Me.ckbx_CFVSN.AutoSize = True
        Me.ckbx_CFVSN.Location = New System.Drawing.Point(181, 32)
        Me.ckbx_CFVSN.Name = "ckbx_CFVSN"
        Me.ckbx_CFVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_CFVSN.TabIndex = 46
        Me.ckbx_CFVSN.Text = "Negative VSB"
        Me.ckbx_CFVSN.UseVisualStyleBackColor = True
        '
        'ckbx_CFVS
        '
        Me.ckbx_CFVS.AutoSize = True
        Me.ckbx_CFVS.Location = New System.Drawing.Point(67, 32)
        Me.ckbx_CFVS.Name = "ckbx_CFVS"
        Me.ckbx_CFVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_CFVS.TabIndex = 45
        Me.ckbx_CFVS.Text = "VS Balance"
        Me.ckbx_CFVS.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(45, 35)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(18, 12)
        Me.Label64.TabIndex = 44
        Me.Label64.Text = "TF"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(45, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(19, 12)
        Me.Label65.TabIndex = 43
        Me.Label65.Text = "TR"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label66.Location = New System.Drawing.Point(2, 24)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(41, 13)
        Me.Label66.TabIndex = 42
        Me.Label66.Text = "OUTC"
        '
        'ckbx_CRVSN
        '
        Me.ckbx_CRVSN.AutoSize = True
        Me.ckbx_CRVSN.Location = New System.Drawing.Point(181, 16)
        Me.ckbx_CRVSN.Name = "ckbx_CRVSN"
        Me.ckbx_CRVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_CRVSN.TabIndex = 41
        Me.ckbx_CRVSN.Text = "Negative VSB"
        Me.ckbx_CRVSN.UseVisualStyleBackColor = True
        '
        'ckbx_CRVS
        '
        Me.ckbx_CRVS.AutoSize = True
        Me.ckbx_CRVS.Location = New System.Drawing.Point(67, 16)
        Me.ckbx_CRVS.Name = "ckbx_CRVS"
        Me.ckbx_CRVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_CRVS.TabIndex = 40
        Me.ckbx_CRVS.Text = "VS Balance"
        Me.ckbx_CRVS.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.ckbx_BFVSN)
        Me.GroupBox13.Controls.Add(Me.ckbx_BFVS)
        Me.GroupBox13.Controls.Add(Me.Label67)
        Me.GroupBox13.Controls.Add(Me.Label68)
        Me.GroupBox13.Controls.Add(Me.Label69)
        Me.GroupBox13.Controls.Add(Me.ckbx_BRVSN)
        Me.GroupBox13.Controls.Add(Me.ckbx_BRVS)
        Me.GroupBox13.Location = New System.Drawing.Point(5, 112)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(276, 54)
        Me.GroupBox13.TabIndex = 48
        Me.GroupBox13.TabStop = False
        '
        'ckbx_BFVSN
        '
        Me.ckbx_BFVSN.AutoSize = True
        Me.ckbx_BFVSN.Location = New System.Drawing.Point(181, 32)
        Me.ckbx_BFVSN.Name = "ckbx_BFVSN"
        Me.ckbx_BFVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_BFVSN.TabIndex = 46
        Me.ckbx_BFVSN.Text = "Negative VSB"
        Me.ckbx_BFVSN.UseVisualStyleBackColor = True
        '
        'ckbx_BFVS
        '
        Me.ckbx_BFVS.AutoSize = True
        Me.ckbx_BFVS.Location = New System.Drawing.Point(67, 32)
        Me.ckbx_BFVS.Name = "ckbx_BFVS"
        Me.ckbx_BFVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_BFVS.TabIndex = 45
        Me.ckbx_BFVS.Text = "VS Balance"
        Me.ckbx_BFVS.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(45, 35)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(18, 12)
        Me.Label67.TabIndex = 44
        Me.Label67.Text = "TF"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(45, 19)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(19, 12)
        Me.Label68.TabIndex = 43
        Me.Label68.Text = "TR"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label69.Location = New System.Drawing.Point(2, 24)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(41, 13)
        Me.Label69.TabIndex = 42
        Me.Label69.Text = "OUTB"
        '
        'ckbx_BRVSN
        '
        Me.ckbx_BRVSN.AutoSize = True
        Me.ckbx_BRVSN.Location = New System.Drawing.Point(181, 16)
        Me.ckbx_BRVSN.Name = "ckbx_BRVSN"
        Me.ckbx_BRVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_BRVSN.TabIndex = 41
        Me.ckbx_BRVSN.Text = "Negative VSB"
        Me.ckbx_BRVSN.UseVisualStyleBackColor = True
        '
        'ckbx_BRVS
        '
        Me.ckbx_BRVS.AutoSize = True
        Me.ckbx_BRVS.Location = New System.Drawing.Point(67, 16)
        Me.ckbx_BRVS.Name = "ckbx_BRVS"
        Me.ckbx_BRVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_BRVS.TabIndex = 40
        Me.ckbx_BRVS.Text = "VS Balance"
        Me.ckbx_BRVS.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ckbx_AFVSN)
        Me.GroupBox14.Controls.Add(Me.ckbx_AFVS)
        Me.GroupBox14.Controls.Add(Me.Label70)
        Me.GroupBox14.Controls.Add(Me.Label71)
        Me.GroupBox14.Controls.Add(Me.Label72)
        Me.GroupBox14.Controls.Add(Me.ckbx_ARVSN)
        Me.GroupBox14.Controls.Add(Me.ckbx_ARVS)
        Me.GroupBox14.Location = New System.Drawing.Point(5, 50)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(276, 54)
        Me.GroupBox14.TabIndex = 47
        Me.GroupBox14.TabStop = False
        '
        'ckbx_AFVSN
        '
        Me.ckbx_AFVSN.AutoSize = True
        Me.ckbx_AFVSN.Location = New System.Drawing.Point(181, 32)
        Me.ckbx_AFVSN.Name = "ckbx_AFVSN"
        Me.ckbx_AFVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_AFVSN.TabIndex = 46
        Me.ckbx_AFVSN.Text = "Negative VSB"
        Me.ckbx_AFVSN.UseVisualStyleBackColor = True
        '
        'ckbx_AFVS
        '
        Me.ckbx_AFVS.AutoSize = True
        Me.ckbx_AFVS.Location = New System.Drawing.Point(67, 32)
        Me.ckbx_AFVS.Name = "ckbx_AFVS"
        Me.ckbx_AFVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_AFVS.TabIndex = 45
        Me.ckbx_AFVS.Text = "VS Balance"
        Me.ckbx_AFVS.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(45, 35)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(18, 12)
        Me.Label70.TabIndex = 44
        Me.Label70.Text = "TF"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(45, 19)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(19, 12)
        Me.Label71.TabIndex = 43
        Me.Label71.Text = "TR"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label72.Location = New System.Drawing.Point(2, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(41, 13)
        Me.Label72.TabIndex = 42
        Me.Label72.Text = "OUTA"
        '
        'ckbx_ARVSN
        '
        Me.ckbx_ARVSN.AutoSize = True
        Me.ckbx_ARVSN.Location = New System.Drawing.Point(181, 16)
        Me.ckbx_ARVSN.Name = "ckbx_ARVSN"
        Me.ckbx_ARVSN.Size = New System.Drawing.Size(93, 17)
        Me.ckbx_ARVSN.TabIndex = 41
        Me.ckbx_ARVSN.Text = "Negative VSB"
        Me.ckbx_ARVSN.UseVisualStyleBackColor = True
        '
        'ckbx_ARVS
        '
        Me.ckbx_ARVS.AutoSize = True
        Me.ckbx_ARVS.Location = New System.Drawing.Point(67, 16)
        Me.ckbx_ARVS.Name = "ckbx_ARVS"
        Me.ckbx_ARVS.Size = New System.Drawing.Size(82, 17)
        Me.ckbx_ARVS.TabIndex = 40
        Me.ckbx_ARVS.Text = "VS Balance"
        Me.ckbx_ARVS.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox38)
        Me.TabPage1.Controls.Add(Me.GroupBox21)
        Me.TabPage1.Controls.Add(Me.GroupBox20)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox16)
        Me.TabPage1.Location = New System.Drawing.Point(4, 58)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(286, 428)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.cmb_duty_cycle)
        Me.GroupBox38.Controls.Add(Me.Label95)
        Me.GroupBox38.Location = New System.Drawing.Point(6, 311)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(276, 50)
        Me.GroupBox38.TabIndex = 47
        Me.GroupBox38.TabStop = False
        '
        'cmb_duty_cycle
        '
        Me.cmb_duty_cycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_duty_cycle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_duty_cycle.FormattingEnabled = True
        Me.cmb_duty_cycle.Items.AddRange(New Object() {"OUTA & OUTD", "OUTA", "OUTB", "OUTC", "OUTD"})
        Me.cmb_duty_cycle.Location = New System.Drawing.Point(134, 17)
        Me.cmb_duty_cycle.Name = "cmb_duty_cycle"
        Me.cmb_duty_cycle.Size = New System.Drawing.Size(104, 21)
        Me.cmb_duty_cycle.TabIndex = 5
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(9, 20)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(93, 13)
        Me.Label95.TabIndex = 4
        Me.Label95.Text = "Duty Cycle Report"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.cmb_dly)
        Me.GroupBox21.Controls.Add(Me.Label74)
        Me.GroupBox21.Location = New System.Drawing.Point(5, 207)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(276, 50)
        Me.GroupBox21.TabIndex = 46
        Me.GroupBox21.TabStop = False
        '
        'cmb_dly
        '
        Me.cmb_dly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_dly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_dly.FormattingEnabled = True
        Me.cmb_dly.Location = New System.Drawing.Point(135, 17)
        Me.cmb_dly.Name = "cmb_dly"
        Me.cmb_dly.Size = New System.Drawing.Size(104, 21)
        Me.cmb_dly.TabIndex = 5
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(10, 20)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(123, 13)
        Me.Label74.TabIndex = 4
        Me.Label74.Text = "SR1 and SR2 Delay (ns)"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.lbl_deltaT)
        Me.GroupBox20.Controls.Add(Me.cmb_DeltaT2)
        Me.GroupBox20.Controls.Add(Me.cmb_DeltaT1)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.Color.Black
        Me.GroupBox20.Location = New System.Drawing.Point(5, 363)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(276, 53)
        Me.GroupBox20.TabIndex = 45
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Calculate time between two edges"
        '
        'lbl_deltaT
        '
        Me.lbl_deltaT.AutoSize = True
        Me.lbl_deltaT.BackColor = System.Drawing.Color.Transparent
        Me.lbl_deltaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_deltaT.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_deltaT.Location = New System.Drawing.Point(189, 26)
        Me.lbl_deltaT.Name = "lbl_deltaT"
        Me.lbl_deltaT.Size = New System.Drawing.Size(86, 13)
        Me.lbl_deltaT.TabIndex = 61
        Me.lbl_deltaT.Text = "TF = 47.45 us"
        '
        'cmb_DeltaT2
        '
        Me.cmb_DeltaT2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_DeltaT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_DeltaT2.FormattingEnabled = True
        Me.cmb_DeltaT2.Items.AddRange(New Object() {"OUTA - TR", "OUTA - TF", "OUTB - TR", "OUTB - TF", "OUTC - TR", "OUTC - TF", "OUTD - TR", "OUTD - TF", "SR1 - TR", "SR1 - TF", "SR2 - TR", "SR2 - TF", "AUX - TR", "AUX - TF"})
        Me.cmb_DeltaT2.Location = New System.Drawing.Point(102, 22)
        Me.cmb_DeltaT2.Name = "cmb_DeltaT2"
        Me.cmb_DeltaT2.Size = New System.Drawing.Size(86, 21)
        Me.cmb_DeltaT2.TabIndex = 4
        '
        'cmb_DeltaT1
        '
        Me.cmb_DeltaT1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_DeltaT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_DeltaT1.FormattingEnabled = True
        Me.cmb_DeltaT1.Items.AddRange(New Object() {"OUTA - TR", "OUTA - TF", "OUTB - TR", "OUTB - TF", "OUTC - TR", "OUTC - TF", "OUTD - TR", "OUTD - TF", "SR1 - TR", "SR1 - TF", "SR2 - TR", "SR2 - TF", "AUX - TR", "AUX - TF"})
        Me.cmb_DeltaT1.Location = New System.Drawing.Point(10, 22)
        Me.cmb_DeltaT1.Name = "cmb_DeltaT1"
        Me.cmb_DeltaT1.Size = New System.Drawing.Size(86, 21)
        Me.cmb_DeltaT1.TabIndex = 3
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label5)
        Me.GroupBox19.Controls.Add(Me.cmb_ts)
        Me.GroupBox19.Controls.Add(Me.ckbx_PulseSkip)
        Me.GroupBox19.Location = New System.Drawing.Point(5, 258)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(276, 51)
        Me.GroupBox19.TabIndex = 44
        Me.GroupBox19.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(247, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "ns"
        '
        'cmb_ts
        '
        Me.cmb_ts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ts.FormattingEnabled = True
        Me.cmb_ts.Location = New System.Drawing.Point(137, 17)
        Me.cmb_ts.Name = "cmb_ts"
        Me.cmb_ts.Size = New System.Drawing.Size(104, 21)
        Me.cmb_ts.TabIndex = 2
        '
        'ckbx_PulseSkip
        '
        Me.ckbx_PulseSkip.AutoSize = True
        Me.ckbx_PulseSkip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_PulseSkip.Location = New System.Drawing.Point(11, 20)
        Me.ckbx_PulseSkip.Name = "ckbx_PulseSkip"
        Me.ckbx_PulseSkip.Size = New System.Drawing.Size(96, 17)
        Me.ckbx_PulseSkip.TabIndex = 1
        Me.ckbx_PulseSkip.Text = "Pulse Skipping"
        Me.ckbx_PulseSkip.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.cmb_Freq)
        Me.GroupBox18.Controls.Add(Me.Label108)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.Black
        Me.GroupBox18.Location = New System.Drawing.Point(5, 70)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(276, 52)
        Me.GroupBox18.TabIndex = 43
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Frequency Settings"
        '
        'cmb_Freq
        '
        Me.cmb_Freq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Freq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Freq.FormattingEnabled = True
        Me.cmb_Freq.Location = New System.Drawing.Point(139, 18)
        Me.cmb_Freq.Name = "cmb_Freq"
        Me.cmb_Freq.Size = New System.Drawing.Size(104, 21)
        Me.cmb_Freq.TabIndex = 3
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(7, 22)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(116, 13)
        Me.Label108.TabIndex = 2
        Me.Label108.Text = "PWM Frequency (KHz)"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.cmb_ModH)
        Me.GroupBox17.Controls.Add(Me.Label105)
        Me.GroupBox17.Controls.Add(Me.ckbx_Full_Bridge)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.Black
        Me.GroupBox17.Location = New System.Drawing.Point(5, 123)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(276, 83)
        Me.GroupBox17.TabIndex = 42
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Modulation Settings"
        '
        'cmb_ModH
        '
        Me.cmb_ModH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ModH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_ModH.FormattingEnabled = True
        Me.cmb_ModH.Location = New System.Drawing.Point(137, 48)
        Me.cmb_ModH.Name = "cmb_ModH"
        Me.cmb_ModH.Size = New System.Drawing.Size(104, 21)
        Me.cmb_ModH.TabIndex = 3
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(7, 52)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(128, 13)
        Me.Label105.TabIndex = 2
        Me.Label105.Text = "Modulation High Limit (us)"
        '
        'ckbx_Full_Bridge
        '
        Me.ckbx_Full_Bridge.AutoSize = True
        Me.ckbx_Full_Bridge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_Full_Bridge.Location = New System.Drawing.Point(10, 21)
        Me.ckbx_Full_Bridge.Name = "ckbx_Full_Bridge"
        Me.ckbx_Full_Bridge.Size = New System.Drawing.Size(159, 17)
        Me.ckbx_Full_Bridge.TabIndex = 0
        Me.ckbx_Full_Bridge.Text = "PWM Dual-Ended Topology"
        Me.ckbx_Full_Bridge.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.rdbtn_RALDAREN)
        Me.GroupBox16.Controls.Add(Me.rdbtn_Device)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.Color.Black
        Me.GroupBox16.Location = New System.Drawing.Point(5, 8)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox16.TabIndex = 41
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "PWM Settings"
        '
        'rdbtn_RALDAREN
        '
        Me.rdbtn_RALDAREN.AutoSize = True
        Me.rdbtn_RALDAREN.Enabled = False
        Me.rdbtn_RALDAREN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_RALDAREN.Location = New System.Drawing.Point(10, 37)
        Me.rdbtn_RALDAREN.Name = "rdbtn_RALDAREN"
        Me.rdbtn_RALDAREN.Size = New System.Drawing.Size(234, 17)
        Me.rdbtn_RALDAREN.TabIndex = 1
        Me.rdbtn_RALDAREN.TabStop = True
        Me.rdbtn_RALDAREN.Text = "Recommended settings for selected toplogy "
        Me.rdbtn_RALDAREN.UseVisualStyleBackColor = True
        '
        'rdbtn_Device
        '
        Me.rdbtn_Device.AutoSize = True
        Me.rdbtn_Device.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_Device.Location = New System.Drawing.Point(10, 19)
        Me.rdbtn_Device.Name = "rdbtn_Device"
        Me.rdbtn_Device.Size = New System.Drawing.Size(98, 17)
        Me.rdbtn_Device.TabIndex = 0
        Me.rdbtn_Device.TabStop = True
        Me.rdbtn_Device.Text = "Device settings"
        Me.rdbtn_Device.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(688, 22)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(294, 490)
        Me.TabControl1.TabIndex = 65
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 58)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(286, 428)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Modulating Edges"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label59)
        Me.GroupBox9.Controls.Add(Me.ckbx_2TFMN)
        Me.GroupBox9.Controls.Add(Me.ckbx_2TFM)
        Me.GroupBox9.Controls.Add(Me.Label57)
        Me.GroupBox9.Controls.Add(Me.Label58)
        Me.GroupBox9.Controls.Add(Me.ckbx_2TRMN)
        Me.GroupBox9.Controls.Add(Me.ckbx_2TRM)
        Me.GroupBox9.Location = New System.Drawing.Point(5, 355)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox9.TabIndex = 45
        Me.GroupBox9.TabStop = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(2, 26)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(31, 13)
        Me.Label59.TabIndex = 47
        Me.Label59.Text = "SR2"
        '
        'ckbx_2TFMN
        '
        Me.ckbx_2TFMN.AutoSize = True
        Me.ckbx_2TFMN.Location = New System.Drawing.Point(151, 34)
        Me.ckbx_2TFMN.Name = "ckbx_2TFMN"
        Me.ckbx_2TFMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_2TFMN.TabIndex = 46
        Me.ckbx_2TFMN.Text = "Negative Modulation"
        Me.ckbx_2TFMN.UseVisualStyleBackColor = True
        '
        'ckbx_2TFM
        '
        Me.ckbx_2TFM.AutoSize = True
        Me.ckbx_2TFM.Location = New System.Drawing.Point(67, 34)
        Me.ckbx_2TFM.Name = "ckbx_2TFM"
        Me.ckbx_2TFM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_2TFM.TabIndex = 45
        Me.ckbx_2TFM.Text = "Modulation"
        Me.ckbx_2TFM.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(45, 35)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(18, 12)
        Me.Label57.TabIndex = 44
        Me.Label57.Text = "TF"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(45, 19)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(19, 12)
        Me.Label58.TabIndex = 43
        Me.Label58.Text = "TR"
        '
        'ckbx_2TRMN
        '
        Me.ckbx_2TRMN.AutoSize = True
        Me.ckbx_2TRMN.Location = New System.Drawing.Point(151, 18)
        Me.ckbx_2TRMN.Name = "ckbx_2TRMN"
        Me.ckbx_2TRMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_2TRMN.TabIndex = 41
        Me.ckbx_2TRMN.Text = "Negative Modulation"
        Me.ckbx_2TRMN.UseVisualStyleBackColor = True
        '
        'ckbx_2TRM
        '
        Me.ckbx_2TRM.AutoSize = True
        Me.ckbx_2TRM.Location = New System.Drawing.Point(67, 18)
        Me.ckbx_2TRM.Name = "ckbx_2TRM"
        Me.ckbx_2TRM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_2TRM.TabIndex = 40
        Me.ckbx_2TRM.Text = "Modulation"
        Me.ckbx_2TRM.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label56)
        Me.GroupBox8.Controls.Add(Me.ckbx_1TFMN)
        Me.GroupBox8.Controls.Add(Me.ckbx_1TFM)
        Me.GroupBox8.Controls.Add(Me.Label54)
        Me.GroupBox8.Controls.Add(Me.Label55)
        Me.GroupBox8.Controls.Add(Me.ckbx_1TRMN)
        Me.GroupBox8.Controls.Add(Me.ckbx_1TRM)
        Me.GroupBox8.Location = New System.Drawing.Point(5, 285)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox8.TabIndex = 44
        Me.GroupBox8.TabStop = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(2, 26)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(31, 13)
        Me.Label56.TabIndex = 47
        Me.Label56.Text = "SR1"
        '
        'ckbx_1TFMN
        '
        Me.ckbx_1TFMN.AutoSize = True
        Me.ckbx_1TFMN.Location = New System.Drawing.Point(151, 34)
        Me.ckbx_1TFMN.Name = "ckbx_1TFMN"
        Me.ckbx_1TFMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_1TFMN.TabIndex = 46
        Me.ckbx_1TFMN.Text = "Negative Modulation"
        Me.ckbx_1TFMN.UseVisualStyleBackColor = True
        '
        'ckbx_1TFM
        '
        Me.ckbx_1TFM.AutoSize = True
        Me.ckbx_1TFM.Location = New System.Drawing.Point(67, 34)
        Me.ckbx_1TFM.Name = "ckbx_1TFM"
        Me.ckbx_1TFM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_1TFM.TabIndex = 45
        Me.ckbx_1TFM.Text = "Modulation"
        Me.ckbx_1TFM.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(45, 35)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(18, 12)
        Me.Label54.TabIndex = 44
        Me.Label54.Text = "TF"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(45, 19)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(19, 12)
        Me.Label55.TabIndex = 43
        Me.Label55.Text = "TR"
        '
        'ckbx_1TRMN
        '
        Me.ckbx_1TRMN.AutoSize = True
        Me.ckbx_1TRMN.Location = New System.Drawing.Point(151, 18)
        Me.ckbx_1TRMN.Name = "ckbx_1TRMN"
        Me.ckbx_1TRMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_1TRMN.TabIndex = 41
        Me.ckbx_1TRMN.Text = "Negative Modulation"
        Me.ckbx_1TRMN.UseVisualStyleBackColor = True
        '
        'ckbx_1TRM
        '
        Me.ckbx_1TRM.AutoSize = True
        Me.ckbx_1TRM.Location = New System.Drawing.Point(67, 18)
        Me.ckbx_1TRM.Name = "ckbx_1TRM"
        Me.ckbx_1TRM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_1TRM.TabIndex = 40
        Me.ckbx_1TRM.Text = "Modulation"
        Me.ckbx_1TRM.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ckbx_DTFMN)
        Me.GroupBox7.Controls.Add(Me.ckbx_DTFM)
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Controls.Add(Me.ckbx_DTRMN)
        Me.GroupBox7.Controls.Add(Me.ckbx_DTRM)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 215)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox7.TabIndex = 43
        Me.GroupBox7.TabStop = False
        '
        'ckbx_DTFMN
        '
        Me.ckbx_DTFMN.AutoSize = True
        Me.ckbx_DTFMN.Location = New System.Drawing.Point(151, 34)
        Me.ckbx_DTFMN.Name = "ckbx_DTFMN"
        Me.ckbx_DTFMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_DTFMN.TabIndex = 46
        Me.ckbx_DTFMN.Text = "Negative Modulation"
        Me.ckbx_DTFMN.UseVisualStyleBackColor = True
        '
        'ckbx_DTFM
        '
        Me.ckbx_DTFM.AutoSize = True
        Me.ckbx_DTFM.Location = New System.Drawing.Point(67, 34)
        Me.ckbx_DTFM.Name = "ckbx_DTFM"
        Me.ckbx_DTFM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_DTFM.TabIndex = 45
        Me.ckbx_DTFM.Text = "Modulation"
        Me.ckbx_DTFM.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(45, 35)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(18, 12)
        Me.Label51.TabIndex = 44
        Me.Label51.Text = "TF"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(45, 19)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(19, 12)
        Me.Label52.TabIndex = 43
        Me.Label52.Text = "TR"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label53.Location = New System.Drawing.Point(2, 26)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(42, 13)
        Me.Label53.TabIndex = 42
        Me.Label53.Text = "OUTD"
        '
        'ckbx_DTRMN
        '
        Me.ckbx_DTRMN.AutoSize = True
        Me.ckbx_DTRMN.Location = New System.Drawing.Point(151, 18)
        Me.ckbx_DTRMN.Name = "ckbx_DTRMN"
        Me.ckbx_DTRMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_DTRMN.TabIndex = 41
        Me.ckbx_DTRMN.Text = "Negative Modulation"
        Me.ckbx_DTRMN.UseVisualStyleBackColor = True
        '
        'ckbx_DTRM
        '
        Me.ckbx_DTRM.AutoSize = True
        Me.ckbx_DTRM.Location = New System.Drawing.Point(67, 18)
        Me.ckbx_DTRM.Name = "ckbx_DTRM"
        Me.ckbx_DTRM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_DTRM.TabIndex = 40
        Me.ckbx_DTRM.Text = "Modulation"
        Me.ckbx_DTRM.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ckbx_CTFMN)
        Me.GroupBox6.Controls.Add(Me.ckbx_CTFM)
        Me.GroupBox6.Controls.Add(Me.Label48)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.Label50)
        Me.GroupBox6.Controls.Add(Me.ckbx_CTRMN)
        Me.GroupBox6.Controls.Add(Me.ckbx_CTRM)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 145)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox6.TabIndex = 42
        Me.GroupBox6.TabStop = False
        '
        'ckbx_CTFMN
        '
        Me.ckbx_CTFMN.AutoSize = True
        Me.ckbx_CTFMN.Location = New System.Drawing.Point(151, 34)
        Me.ckbx_CTFMN.Name = "ckbx_CTFMN"
        Me.ckbx_CTFMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_CTFMN.TabIndex = 46
        Me.ckbx_CTFMN.Text = "Negative Modulation"
        Me.ckbx_CTFMN.UseVisualStyleBackColor = True
        '
        'ckbx_CTFM
        '
        Me.ckbx_CTFM.AutoSize = True
        Me.ckbx_CTFM.Location = New System.Drawing.Point(67, 34)
        Me.ckbx_CTFM.Name = "ckbx_CTFM"
        Me.ckbx_CTFM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_CTFM.TabIndex = 45
        Me.ckbx_CTFM.Text = "Modulation"
        Me.ckbx_CTFM.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(45, 35)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(18, 12)
        Me.Label48.TabIndex = 44
        Me.Label48.Text = "TF"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(45, 19)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(19, 12)
        Me.Label49.TabIndex = 43
        Me.Label49.Text = "TR"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label50.Location = New System.Drawing.Point(2, 26)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(41, 13)
        Me.Label50.TabIndex = 42
        Me.Label50.Text = "OUTC"
        '
        'ckbx_CTRMN
        '
        Me.ckbx_CTRMN.AutoSize = True
        Me.ckbx_CTRMN.Location = New System.Drawing.Point(151, 18)
        Me.ckbx_CTRMN.Name = "ckbx_CTRMN"
        Me.ckbx_CTRMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_CTRMN.TabIndex = 41
        Me.ckbx_CTRMN.Text = "Negative Modulation"
        Me.ckbx_CTRMN.UseVisualStyleBackColor = True
        '
        'ckbx_CTRM
        '
        Me.ckbx_CTRM.AutoSize = True
        Me.ckbx_CTRM.Location = New System.Drawing.Point(67, 18)
        Me.ckbx_CTRM.Name = "ckbx_CTRM"
        Me.ckbx_CTRM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_CTRM.TabIndex = 40
        Me.ckbx_CTRM.Text = "Modulation"
        Me.ckbx_CTRM.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ckbx_BTFMN)
        Me.GroupBox5.Controls.Add(Me.ckbx_BTFM)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.ckbx_BTRMN)
        Me.GroupBox5.Controls.Add(Me.ckbx_BTRM)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 75)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox5.TabIndex = 41
        Me.GroupBox5.TabStop = False
        '
        'ckbx_BTFMN
        '
        Me.ckbx_BTFMN.AutoSize = True
        Me.ckbx_BTFMN.Location = New System.Drawing.Point(151, 34)
        Me.ckbx_BTFMN.Name = "ckbx_BTFMN"
        Me.ckbx_BTFMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_BTFMN.TabIndex = 46
        Me.ckbx_BTFMN.Text = "Negative Modulation"
        Me.ckbx_BTFMN.UseVisualStyleBackColor = True
        '
        'ckbx_BTFM
        '
        Me.ckbx_BTFM.AutoSize = True
        Me.ckbx_BTFM.Location = New System.Drawing.Point(67, 34)
        Me.ckbx_BTFM.Name = "ckbx_BTFM"
        Me.ckbx_BTFM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_BTFM.TabIndex = 45
        Me.ckbx_BTFM.Text = "Modulation"
        Me.ckbx_BTFM.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(45, 35)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(18, 12)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "TF"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(45, 19)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(19, 12)
        Me.Label45.TabIndex = 43
        Me.Label45.Text = "TR"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label47.Location = New System.Drawing.Point(2, 26)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(41, 13)
        Me.Label47.TabIndex = 42
        Me.Label47.Text = "OUTB"
        '
        'ckbx_BTRMN
        '
        Me.ckbx_BTRMN.AutoSize = True
        Me.ckbx_BTRMN.Location = New System.Drawing.Point(151, 18)
        Me.ckbx_BTRMN.Name = "ckbx_BTRMN"
        Me.ckbx_BTRMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_BTRMN.TabIndex = 41
        Me.ckbx_BTRMN.Text = "Negative Modulation"
        Me.ckbx_BTRMN.UseVisualStyleBackColor = True
        '
        'ckbx_BTRM
        '
        Me.ckbx_BTRM.AutoSize = True
        Me.ckbx_BTRM.Location = New System.Drawing.Point(67, 18)
        Me.ckbx_BTRM.Name = "ckbx_BTRM"
        Me.ckbx_BTRM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_BTRM.TabIndex = 40
        Me.ckbx_BTRM.Text = "Modulation"
        Me.ckbx_BTRM.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ckbx_ATFMN)
        Me.GroupBox1.Controls.Add(Me.ckbx_ATFM)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.ckbx_ATRMN)
        Me.GroupBox1.Controls.Add(Me.ckbx_ATRM)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        '
        'ckbx_ATFMN
        '
        Me.ckbx_ATFMN.AutoSize = True
        Me.ckbx_ATFMN.Location = New System.Drawing.Point(151, 34)
        Me.ckbx_ATFMN.Name = "ckbx_ATFMN"
        Me.ckbx_ATFMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_ATFMN.TabIndex = 46
        Me.ckbx_ATFMN.Text = "Negative Modulation"
        Me.ckbx_ATFMN.UseVisualStyleBackColor = True
        '
        'ckbx_ATFM
        '
        Me.ckbx_ATFM.AutoSize = True
        Me.ckbx_ATFM.Location = New System.Drawing.Point(67, 34)
        Me.ckbx_ATFM.Name = "ckbx_ATFM"
        Me.ckbx_ATFM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_ATFM.TabIndex = 45
        Me.ckbx_ATFM.Text = "Modulation"
        Me.ckbx_ATFM.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(45, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(18, 12)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "TF"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(45, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(19, 12)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "TR"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label31.Location = New System.Drawing.Point(2, 26)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 13)
        Me.Label31.TabIndex = 42
        Me.Label31.Text = "OUTA"
        '
        'ckbx_ATRMN
        '
        Me.ckbx_ATRMN.AutoSize = True
        Me.ckbx_ATRMN.Location = New System.Drawing.Point(151, 18)
        Me.ckbx_ATRMN.Name = "ckbx_ATRMN"
        Me.ckbx_ATRMN.Size = New System.Drawing.Size(124, 17)
        Me.ckbx_ATRMN.TabIndex = 41
        Me.ckbx_ATRMN.Text = "Negative Modulation"
        Me.ckbx_ATRMN.UseVisualStyleBackColor = True
        '
        'ckbx_ATRM
        '
        Me.ckbx_ATRM.AutoSize = True
        Me.ckbx_ATRM.Location = New System.Drawing.Point(67, 18)
        Me.ckbx_ATRM.Name = "ckbx_ATRM"
        Me.ckbx_ATRM.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_ATRM.TabIndex = 40
        Me.ckbx_ATRM.Text = "Modulation"
        Me.ckbx_ATRM.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox28)
        Me.TabPage5.Controls.Add(Me.GroupBox29)
        Me.TabPage5.Controls.Add(Me.GroupBox30)
        Me.TabPage5.Controls.Add(Me.GroupBox31)
        Me.TabPage5.Location = New System.Drawing.Point(4, 58)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(286, 428)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "180° Delay"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ckbx_O6)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 355)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        '
        'ckbx_O6
        '
        Me.ckbx_O6.AutoSize = True
        Me.ckbx_O6.Location = New System.Drawing.Point(118, 25)
        Me.ckbx_O6.Name = "ckbx_O6"
        Me.ckbx_O6.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_O6.TabIndex = 43
        Me.ckbx_O6.Text = "180° Delay"
        Me.ckbx_O6.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(22, 26)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(31, 13)
        Me.Label33.TabIndex = 42
        Me.Label33.Text = "SR2"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ckbx_O5)
        Me.GroupBox10.Controls.Add(Me.Label34)
        Me.GroupBox10.Location = New System.Drawing.Point(5, 285)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox10.TabIndex = 51
        Me.GroupBox10.TabStop = False
        '
        'ckbx_O5
        '
        Me.ckbx_O5.AutoSize = True
        Me.ckbx_O5.Location = New System.Drawing.Point(118, 25)
        Me.ckbx_O5.Name = "ckbx_O5"
        Me.ckbx_O5.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_O5.TabIndex = 43
        Me.ckbx_O5.Text = "180° Delay"
        Me.ckbx_O5.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(22, 26)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 13)
        Me.Label34.TabIndex = 42
        Me.Label34.Text = "SR1"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.ckbx_O4)
        Me.GroupBox28.Controls.Add(Me.Label35)
        Me.GroupBox28.Location = New System.Drawing.Point(5, 215)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox28.TabIndex = 50
        Me.GroupBox28.TabStop = False
        '
        'ckbx_O4
        '
        Me.ckbx_O4.AutoSize = True
        Me.ckbx_O4.Location = New System.Drawing.Point(118, 25)
        Me.ckbx_O4.Name = "ckbx_O4"
        Me.ckbx_O4.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_O4.TabIndex = 43
        Me.ckbx_O4.Text = "180° Delay"
        Me.ckbx_O4.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label35.Location = New System.Drawing.Point(22, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 13)
        Me.Label35.TabIndex = 42
        Me.Label35.Text = "OUTD"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.ckbx_O3)
        Me.GroupBox29.Controls.Add(Me.Label60)
        Me.GroupBox29.Location = New System.Drawing.Point(5, 145)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox29.TabIndex = 49
        Me.GroupBox29.TabStop = False
        '
        'ckbx_O3
        '
        Me.ckbx_O3.AutoSize = True
        Me.ckbx_O3.Location = New System.Drawing.Point(118, 25)
        Me.ckbx_O3.Name = "ckbx_O3"
        Me.ckbx_O3.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_O3.TabIndex = 43
        Me.ckbx_O3.Text = "180° Delay"
        Me.ckbx_O3.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label60.Location = New System.Drawing.Point(22, 26)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(41, 13)
        Me.Label60.TabIndex = 42
        Me.Label60.Text = "OUTC"
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.ckbx_O2)
        Me.GroupBox30.Controls.Add(Me.Label61)
        Me.GroupBox30.Location = New System.Drawing.Point(5, 75)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox30.TabIndex = 48
        Me.GroupBox30.TabStop = False
        '
        'ckbx_O2
        '
        Me.ckbx_O2.AutoSize = True
        Me.ckbx_O2.Location = New System.Drawing.Point(118, 25)
        Me.ckbx_O2.Name = "ckbx_O2"
        Me.ckbx_O2.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_O2.TabIndex = 43
        Me.ckbx_O2.Text = "180° Delay"
        Me.ckbx_O2.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label61.Location = New System.Drawing.Point(22, 26)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(41, 13)
        Me.Label61.TabIndex = 42
        Me.Label61.Text = "OUTB"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.ckbx_O1)
        Me.GroupBox31.Controls.Add(Me.Label62)
        Me.GroupBox31.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox31.TabIndex = 47
        Me.GroupBox31.TabStop = False
        '
        'ckbx_O1
        '
        Me.ckbx_O1.AutoSize = True
        Me.ckbx_O1.Location = New System.Drawing.Point(118, 25)
        Me.ckbx_O1.Name = "ckbx_O1"
        Me.ckbx_O1.Size = New System.Drawing.Size(78, 17)
        Me.ckbx_O1.TabIndex = 43
        Me.ckbx_O1.Text = "180° Delay"
        Me.ckbx_O1.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label62.Location = New System.Drawing.Point(22, 26)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(41, 13)
        Me.Label62.TabIndex = 42
        Me.Label62.Text = "OUTA"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox27)
        Me.TabPage4.Controls.Add(Me.GroupBox26)
        Me.TabPage4.Controls.Add(Me.GroupBox25)
        Me.TabPage4.Controls.Add(Me.GroupBox24)
        Me.TabPage4.Controls.Add(Me.GroupBox23)
        Me.TabPage4.Controls.Add(Me.GroupBox22)
        Me.TabPage4.Location = New System.Drawing.Point(4, 58)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(286, 428)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Open Loop Operation"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.ckbx_2FBOP)
        Me.GroupBox27.Controls.Add(Me.Label77)
        Me.GroupBox27.Location = New System.Drawing.Point(5, 355)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox27.TabIndex = 46
        Me.GroupBox27.TabStop = False
        '
        'ckbx_2FBOP
        '
        Me.ckbx_2FBOP.AutoSize = True
        Me.ckbx_2FBOP.Location = New System.Drawing.Point(92, 25)
        Me.ckbx_2FBOP.Name = "ckbx_2FBOP"
        Me.ckbx_2FBOP.Size = New System.Drawing.Size(167, 17)
        Me.ckbx_2FBOP.TabIndex = 43
        Me.ckbx_2FBOP.Text = "Full Bridge Open Loop Enable"
        Me.ckbx_2FBOP.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label77.Location = New System.Drawing.Point(22, 26)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(31, 13)
        Me.Label77.TabIndex = 42
        Me.Label77.Text = "SR2"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.ckbx_1FBOP)
        Me.GroupBox26.Controls.Add(Me.Label76)
        Me.GroupBox26.Location = New System.Drawing.Point(5, 285)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox26.TabIndex = 45
        Me.GroupBox26.TabStop = False
        '
        'ckbx_1FBOP
        '
        Me.ckbx_1FBOP.AutoSize = True
        Me.ckbx_1FBOP.Location = New System.Drawing.Point(92, 25)
        Me.ckbx_1FBOP.Name = "ckbx_1FBOP"
        Me.ckbx_1FBOP.Size = New System.Drawing.Size(167, 17)
        Me.ckbx_1FBOP.TabIndex = 43
        Me.ckbx_1FBOP.Text = "Full Bridge Open Loop Enable"
        Me.ckbx_1FBOP.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label76.Location = New System.Drawing.Point(22, 26)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(31, 13)
        Me.Label76.TabIndex = 42
        Me.Label76.Text = "SR1"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.ckbx_DFBOP)
        Me.GroupBox25.Controls.Add(Me.Label44)
        Me.GroupBox25.Location = New System.Drawing.Point(5, 215)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox25.TabIndex = 44
        Me.GroupBox25.TabStop = False
        '
        'ckbx_DFBOP
        '
        Me.ckbx_DFBOP.AutoSize = True
        Me.ckbx_DFBOP.Location = New System.Drawing.Point(92, 25)
        Me.ckbx_DFBOP.Name = "ckbx_DFBOP"
        Me.ckbx_DFBOP.Size = New System.Drawing.Size(167, 17)
        Me.ckbx_DFBOP.TabIndex = 43
        Me.ckbx_DFBOP.Text = "Full Bridge Open Loop Enable"
        Me.ckbx_DFBOP.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label44.Location = New System.Drawing.Point(22, 26)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(42, 13)
        Me.Label44.TabIndex = 42
        Me.Label44.Text = "OUTD"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.ckbx_CFBOP)
        Me.GroupBox24.Controls.Add(Me.Label27)
        Me.GroupBox24.Location = New System.Drawing.Point(5, 145)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox24.TabIndex = 43
        Me.GroupBox24.TabStop = False
        '
        'ckbx_CFBOP
        '
        Me.ckbx_CFBOP.AutoSize = True
        Me.ckbx_CFBOP.Location = New System.Drawing.Point(92, 25)
        Me.ckbx_CFBOP.Name = "ckbx_CFBOP"
        Me.ckbx_CFBOP.Size = New System.Drawing.Size(167, 17)
        Me.ckbx_CFBOP.TabIndex = 43
        Me.ckbx_CFBOP.Text = "Full Bridge Open Loop Enable"
        Me.ckbx_CFBOP.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label27.Location = New System.Drawing.Point(22, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 13)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "OUTC"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.ckbx_BFBOP)
        Me.GroupBox23.Controls.Add(Me.Label26)
        Me.GroupBox23.Location = New System.Drawing.Point(5, 75)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox23.TabIndex = 42
        Me.GroupBox23.TabStop = False
        '
        'ckbx_BFBOP
        '
        Me.ckbx_BFBOP.AutoSize = True
        Me.ckbx_BFBOP.Location = New System.Drawing.Point(92, 25)
        Me.ckbx_BFBOP.Name = "ckbx_BFBOP"
        Me.ckbx_BFBOP.Size = New System.Drawing.Size(167, 17)
        Me.ckbx_BFBOP.TabIndex = 43
        Me.ckbx_BFBOP.Text = "Full Bridge Open Loop Enable"
        Me.ckbx_BFBOP.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label26.Location = New System.Drawing.Point(22, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 13)
        Me.Label26.TabIndex = 42
        Me.Label26.Text = "OUTB"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.ckbx_AFBOP)
        Me.GroupBox22.Controls.Add(Me.Label28)
        Me.GroupBox22.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox22.TabIndex = 41
        Me.GroupBox22.TabStop = False
        '
        'ckbx_AFBOP
        '
        Me.ckbx_AFBOP.AutoSize = True
        Me.ckbx_AFBOP.Location = New System.Drawing.Point(92, 25)
        Me.ckbx_AFBOP.Name = "ckbx_AFBOP"
        Me.ckbx_AFBOP.Size = New System.Drawing.Size(167, 17)
        Me.ckbx_AFBOP.TabIndex = 43
        Me.ckbx_AFBOP.Text = "Full Bridge Open Loop Enable"
        Me.ckbx_AFBOP.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label28.Location = New System.Drawing.Point(22, 26)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 13)
        Me.Label28.TabIndex = 42
        Me.Label28.Text = "OUTA"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox32)
        Me.TabPage6.Controls.Add(Me.GroupBox33)
        Me.TabPage6.Controls.Add(Me.GroupBox34)
        Me.TabPage6.Controls.Add(Me.GroupBox35)
        Me.TabPage6.Controls.Add(Me.GroupBox36)
        Me.TabPage6.Controls.Add(Me.GroupBox37)
        Me.TabPage6.Location = New System.Drawing.Point(4, 58)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(286, 428)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Dead Time Adjustment Reference during Sync"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.cmb_S2_TF)
        Me.GroupBox32.Controls.Add(Me.cmb_S2_TR)
        Me.GroupBox32.Controls.Add(Me.Label75)
        Me.GroupBox32.Controls.Add(Me.ckb_S2_TF)
        Me.GroupBox32.Controls.Add(Me.Label78)
        Me.GroupBox32.Controls.Add(Me.Label79)
        Me.GroupBox32.Controls.Add(Me.ckb_S2_TR)
        Me.GroupBox32.Location = New System.Drawing.Point(5, 359)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox32.TabIndex = 51
        Me.GroupBox32.TabStop = False
        '
        'cmb_S2_TF
        '
        Me.cmb_S2_TF.FormattingEnabled = True
        Me.cmb_S2_TF.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_S2_TF.Location = New System.Drawing.Point(171, 35)
        Me.cmb_S2_TF.Name = "cmb_S2_TF"
        Me.cmb_S2_TF.Size = New System.Drawing.Size(80, 21)
        Me.cmb_S2_TF.TabIndex = 49
        '
        'cmb_S2_TR
        '
        Me.cmb_S2_TR.FormattingEnabled = True
        Me.cmb_S2_TR.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_S2_TR.Location = New System.Drawing.Point(171, 11)
        Me.cmb_S2_TR.Name = "cmb_S2_TR"
        Me.cmb_S2_TR.Size = New System.Drawing.Size(80, 21)
        Me.cmb_S2_TR.TabIndex = 48
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label75.Location = New System.Drawing.Point(12, 26)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(31, 13)
        Me.Label75.TabIndex = 47
        Me.Label75.Text = "SR2"
        '
        'ckb_S2_TF
        '
        Me.ckb_S2_TF.AutoSize = True
        Me.ckb_S2_TF.Location = New System.Drawing.Point(84, 37)
        Me.ckb_S2_TF.Name = "ckb_S2_TF"
        Me.ckb_S2_TF.Size = New System.Drawing.Size(79, 17)
        Me.ckb_S2_TF.TabIndex = 45
        Me.ckb_S2_TF.Text = "Referred to"
        Me.ckb_S2_TF.UseVisualStyleBackColor = True
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(60, 37)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(18, 12)
        Me.Label78.TabIndex = 44
        Me.Label78.Text = "TF"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(60, 14)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(19, 12)
        Me.Label79.TabIndex = 43
        Me.Label79.Text = "TR"
        '
        'ckb_S2_TR
        '
        Me.ckb_S2_TR.AutoSize = True
        Me.ckb_S2_TR.Location = New System.Drawing.Point(84, 13)
        Me.ckb_S2_TR.Name = "ckb_S2_TR"
        Me.ckb_S2_TR.Size = New System.Drawing.Size(79, 17)
        Me.ckb_S2_TR.TabIndex = 40
        Me.ckb_S2_TR.Text = "Referred to"
        Me.ckb_S2_TR.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.cmb_S1_TF)
        Me.GroupBox33.Controls.Add(Me.cmb_S1_TR)
        Me.GroupBox33.Controls.Add(Me.Label80)
        Me.GroupBox33.Controls.Add(Me.ckb_S1_TF)
        Me.GroupBox33.Controls.Add(Me.Label81)
        Me.GroupBox33.Controls.Add(Me.Label82)
        Me.GroupBox33.Controls.Add(Me.ckb_S1_TR)
        Me.GroupBox33.Location = New System.Drawing.Point(5, 289)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox33.TabIndex = 50
        Me.GroupBox33.TabStop = False
        '
        'cmb_S1_TF
        '
        Me.cmb_S1_TF.FormattingEnabled = True
        Me.cmb_S1_TF.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_S1_TF.Location = New System.Drawing.Point(171, 35)
        Me.cmb_S1_TF.Name = "cmb_S1_TF"
        Me.cmb_S1_TF.Size = New System.Drawing.Size(80, 21)
        Me.cmb_S1_TF.TabIndex = 49
        '
        'cmb_S1_TR
        '
        Me.cmb_S1_TR.FormattingEnabled = True
        Me.cmb_S1_TR.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_S1_TR.Location = New System.Drawing.Point(171, 11)
        Me.cmb_S1_TR.Name = "cmb_S1_TR"
        Me.cmb_S1_TR.Size = New System.Drawing.Size(80, 21)
        Me.cmb_S1_TR.TabIndex = 48
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label80.Location = New System.Drawing.Point(12, 26)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(31, 13)
        Me.Label80.TabIndex = 47
        Me.Label80.Text = "SR1"
        '
        'ckb_S1_TF
        '
        Me.ckb_S1_TF.AutoSize = True
        Me.ckb_S1_TF.Location = New System.Drawing.Point(84, 37)
        Me.ckb_S1_TF.Name = "ckb_S1_TF"
        Me.ckb_S1_TF.Size = New System.Drawing.Size(79, 17)
        Me.ckb_S1_TF.TabIndex = 45
        Me.ckb_S1_TF.Text = "Referred to"
        Me.ckb_S1_TF.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(60, 37)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(18, 12)
        Me.Label81.TabIndex = 44
        Me.Label81.Text = "TF"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(60, 14)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(19, 12)
        Me.Label82.TabIndex = 43
        Me.Label82.Text = "TR"
        '
        'ckb_S1_TR
        '
        Me.ckb_S1_TR.AutoSize = True
        Me.ckb_S1_TR.Location = New System.Drawing.Point(84, 13)
        Me.ckb_S1_TR.Name = "ckb_S1_TR"
        Me.ckb_S1_TR.Size = New System.Drawing.Size(79, 17)
        Me.ckb_S1_TR.TabIndex = 40
        Me.ckb_S1_TR.Text = "Referred to"
        Me.ckb_S1_TR.UseVisualStyleBackColor = True
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.cmb_D_TF)
        Me.GroupBox34.Controls.Add(Me.cmb_D_TR)
        Me.GroupBox34.Controls.Add(Me.ckb_D_TF)
        Me.GroupBox34.Controls.Add(Me.Label83)
        Me.GroupBox34.Controls.Add(Me.Label84)
        Me.GroupBox34.Controls.Add(Me.Label85)
        Me.GroupBox34.Controls.Add(Me.ckb_D_TR)
        Me.GroupBox34.Location = New System.Drawing.Point(5, 219)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox34.TabIndex = 49
        Me.GroupBox34.TabStop = False
        '
        'cmb_D_TF
        '
        Me.cmb_D_TF.FormattingEnabled = True
        Me.cmb_D_TF.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_D_TF.Location = New System.Drawing.Point(171, 35)
        Me.cmb_D_TF.Name = "cmb_D_TF"
        Me.cmb_D_TF.Size = New System.Drawing.Size(80, 21)
        Me.cmb_D_TF.TabIndex = 49
        '
        'cmb_D_TR
        '
        Me.cmb_D_TR.FormattingEnabled = True
        Me.cmb_D_TR.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_D_TR.Location = New System.Drawing.Point(171, 11)
        Me.cmb_D_TR.Name = "cmb_D_TR"
        Me.cmb_D_TR.Size = New System.Drawing.Size(80, 21)
        Me.cmb_D_TR.TabIndex = 48
        '
        'ckb_D_TF
        '
        Me.ckb_D_TF.AutoSize = True
        Me.ckb_D_TF.Location = New System.Drawing.Point(84, 37)
        Me.ckb_D_TF.Name = "ckb_D_TF"
        Me.ckb_D_TF.Size = New System.Drawing.Size(79, 17)
        Me.ckb_D_TF.TabIndex = 45
        Me.ckb_D_TF.Text = "Referred to"
        Me.ckb_D_TF.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(60, 37)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(18, 12)
        Me.Label83.TabIndex = 44
        Me.Label83.Text = "TF"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(60, 14)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(19, 12)
        Me.Label84.TabIndex = 43
        Me.Label84.Text = "TR"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label85.Location = New System.Drawing.Point(12, 26)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(42, 13)
        Me.Label85.TabIndex = 42
        Me.Label85.Text = "OUTD"
        '
        'ckb_D_TR
        '
        Me.ckb_D_TR.AutoSize = True
        Me.ckb_D_TR.Location = New System.Drawing.Point(84, 13)
        Me.ckb_D_TR.Name = "ckb_D_TR"
        Me.ckb_D_TR.Size = New System.Drawing.Size(79, 17)
        Me.ckb_D_TR.TabIndex = 40
        Me.ckb_D_TR.Text = "Referred to"
        Me.ckb_D_TR.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.cmb_C_TF)
        Me.GroupBox35.Controls.Add(Me.cmb_C_TR)
        Me.GroupBox35.Controls.Add(Me.ckb_C_TF)
        Me.GroupBox35.Controls.Add(Me.Label86)
        Me.GroupBox35.Controls.Add(Me.Label87)
        Me.GroupBox35.Controls.Add(Me.Label88)
        Me.GroupBox35.Controls.Add(Me.ckb_C_TR)
        Me.GroupBox35.Location = New System.Drawing.Point(5, 149)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox35.TabIndex = 48
        Me.GroupBox35.TabStop = False
        '
        'cmb_C_TF
        '
        Me.cmb_C_TF.FormattingEnabled = True
        Me.cmb_C_TF.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_C_TF.Location = New System.Drawing.Point(171, 35)
        Me.cmb_C_TF.Name = "cmb_C_TF"
        Me.cmb_C_TF.Size = New System.Drawing.Size(80, 21)
        Me.cmb_C_TF.TabIndex = 49
        '
        'cmb_C_TR
        '
        Me.cmb_C_TR.FormattingEnabled = True
        Me.cmb_C_TR.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_C_TR.Location = New System.Drawing.Point(171, 11)
        Me.cmb_C_TR.Name = "cmb_C_TR"
        Me.cmb_C_TR.Size = New System.Drawing.Size(80, 21)
        Me.cmb_C_TR.TabIndex = 48
        '
        'ckb_C_TF
        '
        Me.ckb_C_TF.AutoSize = True
        Me.ckb_C_TF.Location = New System.Drawing.Point(84, 37)
        Me.ckb_C_TF.Name = "ckb_C_TF"
        Me.ckb_C_TF.Size = New System.Drawing.Size(79, 17)
        Me.ckb_C_TF.TabIndex = 45
        Me.ckb_C_TF.Text = "Referred to"
        Me.ckb_C_TF.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(60, 37)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(18, 12)
        Me.Label86.TabIndex = 44
        Me.Label86.Text = "TF"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(60, 14)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(19, 12)
        Me.Label87.TabIndex = 43
        Me.Label87.Text = "TR"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label88.Location = New System.Drawing.Point(12, 26)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(41, 13)
        Me.Label88.TabIndex = 42
        Me.Label88.Text = "OUTC"
        '
        'ckb_C_TR
        '
        Me.ckb_C_TR.AutoSize = True
        Me.ckb_C_TR.Location = New System.Drawing.Point(84, 13)
        Me.ckb_C_TR.Name = "ckb_C_TR"
        Me.ckb_C_TR.Size = New System.Drawing.Size(79, 17)
        Me.ckb_C_TR.TabIndex = 40
        Me.ckb_C_TR.Text = "Referred to"
        Me.ckb_C_TR.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.cmb_B_TF)
        Me.GroupBox36.Controls.Add(Me.cmb_B_TR)
        Me.GroupBox36.Controls.Add(Me.ckb_B_TF)
        Me.GroupBox36.Controls.Add(Me.Label89)
        Me.GroupBox36.Controls.Add(Me.Label90)
        Me.GroupBox36.Controls.Add(Me.Label91)
        Me.GroupBox36.Controls.Add(Me.ckb_B_TR)
        Me.GroupBox36.Location = New System.Drawing.Point(5, 79)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox36.TabIndex = 47
        Me.GroupBox36.TabStop = False
        '
        'cmb_B_TF
        '
        Me.cmb_B_TF.FormattingEnabled = True
        Me.cmb_B_TF.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_B_TF.Location = New System.Drawing.Point(171, 35)
        Me.cmb_B_TF.Name = "cmb_B_TF"
        Me.cmb_B_TF.Size = New System.Drawing.Size(80, 21)
        Me.cmb_B_TF.TabIndex = 49
        '
        'cmb_B_TR
        '
        Me.cmb_B_TR.FormattingEnabled = True
        Me.cmb_B_TR.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_B_TR.Location = New System.Drawing.Point(171, 11)
        Me.cmb_B_TR.Name = "cmb_B_TR"
        Me.cmb_B_TR.Size = New System.Drawing.Size(80, 21)
        Me.cmb_B_TR.TabIndex = 48
        '
        'ckb_B_TF
        '
        Me.ckb_B_TF.AutoSize = True
        Me.ckb_B_TF.Location = New System.Drawing.Point(84, 37)
        Me.ckb_B_TF.Name = "ckb_B_TF"
        Me.ckb_B_TF.Size = New System.Drawing.Size(79, 17)
        Me.ckb_B_TF.TabIndex = 45
        Me.ckb_B_TF.Text = "Referred to"
        Me.ckb_B_TF.UseVisualStyleBackColor = True
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(60, 37)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(18, 12)
        Me.Label89.TabIndex = 44
        Me.Label89.Text = "TF"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(60, 14)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(19, 12)
        Me.Label90.TabIndex = 43
        Me.Label90.Text = "TR"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label91.Location = New System.Drawing.Point(12, 26)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(41, 13)
        Me.Label91.TabIndex = 42
        Me.Label91.Text = "OUTB"
        '
        'ckb_B_TR
        '
        Me.ckb_B_TR.AutoSize = True
        Me.ckb_B_TR.Location = New System.Drawing.Point(84, 13)
        Me.ckb_B_TR.Name = "ckb_B_TR"
        Me.ckb_B_TR.Size = New System.Drawing.Size(79, 17)
        Me.ckb_B_TR.TabIndex = 40
        Me.ckb_B_TR.Text = "Referred to"
        Me.ckb_B_TR.UseVisualStyleBackColor = True
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.cmb_A_TF)
        Me.GroupBox37.Controls.Add(Me.cmb_A_TR)
        Me.GroupBox37.Controls.Add(Me.ckb_A_TF)
        Me.GroupBox37.Controls.Add(Me.Label92)
        Me.GroupBox37.Controls.Add(Me.Label93)
        Me.GroupBox37.Controls.Add(Me.Label94)
        Me.GroupBox37.Controls.Add(Me.ckb_A_TR)
        Me.GroupBox37.Location = New System.Drawing.Point(5, 9)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox37.TabIndex = 46
        Me.GroupBox37.TabStop = False
        '
        'cmb_A_TF
        '
        Me.cmb_A_TF.FormattingEnabled = True
        Me.cmb_A_TF.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_A_TF.Location = New System.Drawing.Point(171, 35)
        Me.cmb_A_TF.Name = "cmb_A_TF"
        Me.cmb_A_TF.Size = New System.Drawing.Size(80, 21)
        Me.cmb_A_TF.TabIndex = 47
        '
        'cmb_A_TR
        '
        Me.cmb_A_TR.FormattingEnabled = True
        Me.cmb_A_TR.Items.AddRange(New Object() {"Ts/2", "Ts"})
        Me.cmb_A_TR.Location = New System.Drawing.Point(171, 11)
        Me.cmb_A_TR.Name = "cmb_A_TR"
        Me.cmb_A_TR.Size = New System.Drawing.Size(80, 21)
        Me.cmb_A_TR.TabIndex = 46
        '
        'ckb_A_TF
        '
        Me.ckb_A_TF.AutoSize = True
        Me.ckb_A_TF.Location = New System.Drawing.Point(84, 37)
        Me.ckb_A_TF.Name = "ckb_A_TF"
        Me.ckb_A_TF.Size = New System.Drawing.Size(79, 17)
        Me.ckb_A_TF.TabIndex = 45
        Me.ckb_A_TF.Text = "Referred to"
        Me.ckb_A_TF.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(60, 37)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(18, 12)
        Me.Label92.TabIndex = 44
        Me.Label92.Text = "TF"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(60, 14)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(19, 12)
        Me.Label93.TabIndex = 43
        Me.Label93.Text = "TR"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label94.Location = New System.Drawing.Point(12, 26)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(41, 13)
        Me.Label94.TabIndex = 42
        Me.Label94.Text = "OUTA"
        '
        'ckb_A_TR
        '
        Me.ckb_A_TR.AutoSize = True
        Me.ckb_A_TR.Location = New System.Drawing.Point(84, 13)
        Me.ckb_A_TR.Name = "ckb_A_TR"
        Me.ckb_A_TR.Size = New System.Drawing.Size(79, 17)
        Me.ckb_A_TR.TabIndex = 40
        Me.ckb_A_TR.Text = "Referred to"
        Me.ckb_A_TR.UseVisualStyleBackColor = True
        '
        'btn_Apply
        '
        Me.btn_Apply.BackColor = System.Drawing.Color.Transparent
        Me.btn_Apply.BackgroundImage = CType(resources.GetObject("btn_Apply.BackgroundImage"), System.Drawing.Image)
        Me.btn_Apply.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Apply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Apply.FlatAppearance.BorderSize = 0
        Me.btn_Apply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_Apply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Apply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Apply.Location = New System.Drawing.Point(558, 474)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(130, 50)
        Me.btn_Apply.TabIndex = 69
        Me.btn_Apply.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Apply.UseVisualStyleBackColor = False
        '
        'btn_Reset
        '
        Me.btn_Reset.BackColor = System.Drawing.Color.Transparent
        Me.btn_Reset.BackgroundImage = CType(resources.GetObject("btn_Reset.BackgroundImage"), System.Drawing.Image)
        Me.btn_Reset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Reset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Reset.FlatAppearance.BorderSize = 0
        Me.btn_Reset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_Reset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Reset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Reset.ForeColor = System.Drawing.Color.White
        Me.btn_Reset.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Reset.Location = New System.Drawing.Point(422, 474)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(130, 50)
        Me.btn_Reset.TabIndex = 70
        Me.btn_Reset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Reset.UseVisualStyleBackColor = False
        '
        'btn_ADT
        '
        Me.btn_ADT.BackColor = System.Drawing.Color.Transparent
        Me.btn_ADT.BackgroundImage = CType(resources.GetObject("btn_ADT.BackgroundImage"), System.Drawing.Image)
        Me.btn_ADT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_ADT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_ADT.FlatAppearance.BorderSize = 0
        Me.btn_ADT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_ADT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_ADT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ADT.ForeColor = System.Drawing.Color.White
        Me.btn_ADT.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_ADT.Location = New System.Drawing.Point(15, 468)
        Me.btn_ADT.Name = "btn_ADT"
        Me.btn_ADT.Size = New System.Drawing.Size(130, 50)
        Me.btn_ADT.TabIndex = 71
        Me.btn_ADT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_ADT.UseVisualStyleBackColor = False
        '
        'lbl_ARM
        '
        Me.lbl_ARM.AutoSize = True
        Me.lbl_ARM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ARM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_ARM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_ARM.Location = New System.Drawing.Point(572, 35)
        Me.lbl_ARM.Name = "lbl_ARM"
        Me.lbl_ARM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_ARM.TabIndex = 72
        Me.lbl_ARM.Text = "TR = 30.45 us"
        '
        'lbl_AFM
        '
        Me.lbl_AFM.AutoSize = True
        Me.lbl_AFM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AFM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_AFM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_AFM.Location = New System.Drawing.Point(571, 76)
        Me.lbl_AFM.Name = "lbl_AFM"
        Me.lbl_AFM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_AFM.TabIndex = 73
        Me.lbl_AFM.Text = "TR = 30.45 us"
        '
        'lbl_BFM
        '
        Me.lbl_BFM.AutoSize = True
        Me.lbl_BFM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BFM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_BFM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_BFM.Location = New System.Drawing.Point(570, 150)
        Me.lbl_BFM.Name = "lbl_BFM"
        Me.lbl_BFM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_BFM.TabIndex = 75
        Me.lbl_BFM.Text = "TR = 30.45 us"
        '
        'lbl_BRM
        '
        Me.lbl_BRM.AutoSize = True
        Me.lbl_BRM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_BRM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_BRM.Location = New System.Drawing.Point(571, 109)
        Me.lbl_BRM.Name = "lbl_BRM"
        Me.lbl_BRM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_BRM.TabIndex = 74
        Me.lbl_BRM.Text = "TR = 30.45 us"
        '
        'lbl_CFM
        '
        Me.lbl_CFM.AutoSize = True
        Me.lbl_CFM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CFM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_CFM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_CFM.Location = New System.Drawing.Point(569, 225)
        Me.lbl_CFM.Name = "lbl_CFM"
        Me.lbl_CFM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_CFM.TabIndex = 77
        Me.lbl_CFM.Text = "TR = 30.45 us"
        '
        'lbl_CRM
        '
        Me.lbl_CRM.AutoSize = True
        Me.lbl_CRM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_CRM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_CRM.Location = New System.Drawing.Point(570, 184)
        Me.lbl_CRM.Name = "lbl_CRM"
        Me.lbl_CRM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_CRM.TabIndex = 76
        Me.lbl_CRM.Text = "TR = 30.45 us"
        '
        'lbl_DFM
        '
        Me.lbl_DFM.AutoSize = True
        Me.lbl_DFM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DFM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_DFM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_DFM.Location = New System.Drawing.Point(568, 299)
        Me.lbl_DFM.Name = "lbl_DFM"
        Me.lbl_DFM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_DFM.TabIndex = 79
        Me.lbl_DFM.Text = "TR = 30.45 us"
        '
        'lbl_DRM
        '
        Me.lbl_DRM.AutoSize = True
        Me.lbl_DRM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_DRM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_DRM.Location = New System.Drawing.Point(569, 258)
        Me.lbl_DRM.Name = "lbl_DRM"
        Me.lbl_DRM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_DRM.TabIndex = 78
        Me.lbl_DRM.Text = "TR = 30.45 us"
        '
        'lbl_1FM
        '
        Me.lbl_1FM.AutoSize = True
        Me.lbl_1FM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_1FM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_1FM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_1FM.Location = New System.Drawing.Point(569, 373)
        Me.lbl_1FM.Name = "lbl_1FM"
        Me.lbl_1FM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_1FM.TabIndex = 81
        Me.lbl_1FM.Text = "TR = 30.45 us"
        '
        'lbl_1RM
        '
        Me.lbl_1RM.AutoSize = True
        Me.lbl_1RM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_1RM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_1RM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_1RM.Location = New System.Drawing.Point(570, 332)
        Me.lbl_1RM.Name = "lbl_1RM"
        Me.lbl_1RM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_1RM.TabIndex = 80
        Me.lbl_1RM.Text = "TR = 30.45 us"
        '
        'lbl_2FM
        '
        Me.lbl_2FM.AutoSize = True
        Me.lbl_2FM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_2FM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_2FM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_2FM.Location = New System.Drawing.Point(568, 446)
        Me.lbl_2FM.Name = "lbl_2FM"
        Me.lbl_2FM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_2FM.TabIndex = 83
        Me.lbl_2FM.Text = "TR = 30.45 us"
        '
        'lbl_2RM
        '
        Me.lbl_2RM.AutoSize = True
        Me.lbl_2RM.BackColor = System.Drawing.Color.Transparent
        Me.lbl_2RM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_2RM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_2RM.Location = New System.Drawing.Point(569, 405)
        Me.lbl_2RM.Name = "lbl_2RM"
        Me.lbl_2RM.Size = New System.Drawing.Size(74, 12)
        Me.lbl_2RM.TabIndex = 82
        Me.lbl_2RM.Text = "TR = 30.45 us"
        '
        'frm_PWM
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.lbl_2FM)
        Me.Controls.Add(Me.lbl_2RM)
        Me.Controls.Add(Me.lbl_1FM)
        Me.Controls.Add(Me.lbl_1RM)
        Me.Controls.Add(Me.lbl_DFM)
        Me.Controls.Add(Me.lbl_DRM)
        Me.Controls.Add(Me.lbl_CFM)
        Me.Controls.Add(Me.lbl_CRM)
        Me.Controls.Add(Me.lbl_BFM)
        Me.Controls.Add(Me.lbl_BRM)
        Me.Controls.Add(Me.lbl_AFM)
        Me.Controls.Add(Me.lbl_ARM)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_SF)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.lbl_2F)
        Me.Controls.Add(Me.lbl_2R)
        Me.Controls.Add(Me.lbl_1F)
        Me.Controls.Add(Me.lbl_1R)
        Me.Controls.Add(Me.lbl_DF)
        Me.Controls.Add(Me.lbl_DR)
        Me.Controls.Add(Me.lbl_CF)
        Me.Controls.Add(Me.lbl_CR)
        Me.Controls.Add(Me.lbl_BF)
        Me.Controls.Add(Me.lbl_BR)
        Me.Controls.Add(Me.lbl_AF)
        Me.Controls.Add(Me.lbl_AR)
        Me.Controls.Add(Me.ckbx_D2)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.ckbx_D1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.ckbx_DD)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ckbx_DC)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ckbx_DB)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ckbx_DA)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.swf_SR2)
        Me.Controls.Add(Me.swf_SR1)
        Me.Controls.Add(Me.swf_OUTD)
        Me.Controls.Add(Me.swf_OUTC)
        Me.Controls.Add(Me.swf_OUTB)
        Me.Controls.Add(Me.swf_OUTA)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.btn_ADT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PWM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_PWM"
        CType(Me.swf_OUTA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_OUTB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_OUTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_OUTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_SR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_SR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
