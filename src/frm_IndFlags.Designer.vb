<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_IndFlags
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_IndFlags))
        Me.btn_Close = New System.Windows.Forms.Button
        Me.swf_Ind9 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Ind8 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Ind7 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Ind6 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Ind5 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Ind4 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Ind3 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Ind2 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Ind1 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag3 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag2 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag1 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.rdbtn_LF = New System.Windows.Forms.RadioButton
        Me.rdbtn_RF = New System.Windows.Forms.RadioButton
        Me.btn_Apply = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btn_LF = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.swf_Ind10 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag4 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag5 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.swf_Flag10 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag9 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag8 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag7 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.swf_Flag6 = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.lbl_CFF = New System.Windows.Forms.Label
        Me.lbl_PFF = New System.Windows.Forms.Label
        CType(Me.swf_Ind9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Ind8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Ind7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Ind6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Ind5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Ind4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Ind3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Ind2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Ind1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.swf_Ind10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.swf_Flag10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swf_Flag6, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btn_Close.Location = New System.Drawing.Point(951, 12)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(33, 33)
        Me.btn_Close.TabIndex = 86
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'swf_Ind9
        '
        Me.swf_Ind9.Enabled = True
        Me.swf_Ind9.Location = New System.Drawing.Point(757, 5)
        Me.swf_Ind9.Name = "swf_Ind9"
        Me.swf_Ind9.OcxState = CType(resources.GetObject("swf_Ind9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind9.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind9.TabIndex = 72
        '
        'swf_Ind8
        '
        Me.swf_Ind8.Enabled = True
        Me.swf_Ind8.Location = New System.Drawing.Point(663, 5)
        Me.swf_Ind8.Name = "swf_Ind8"
        Me.swf_Ind8.OcxState = CType(resources.GetObject("swf_Ind8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind8.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind8.TabIndex = 71
        '
        'swf_Ind7
        '
        Me.swf_Ind7.Enabled = True
        Me.swf_Ind7.Location = New System.Drawing.Point(569, 5)
        Me.swf_Ind7.Name = "swf_Ind7"
        Me.swf_Ind7.OcxState = CType(resources.GetObject("swf_Ind7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind7.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind7.TabIndex = 70
        '
        'swf_Ind6
        '
        Me.swf_Ind6.Enabled = True
        Me.swf_Ind6.Location = New System.Drawing.Point(475, 5)
        Me.swf_Ind6.Name = "swf_Ind6"
        Me.swf_Ind6.OcxState = CType(resources.GetObject("swf_Ind6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind6.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind6.TabIndex = 69
        '
        'swf_Ind5
        '
        Me.swf_Ind5.Enabled = True
        Me.swf_Ind5.Location = New System.Drawing.Point(381, 5)
        Me.swf_Ind5.Name = "swf_Ind5"
        Me.swf_Ind5.OcxState = CType(resources.GetObject("swf_Ind5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind5.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind5.TabIndex = 68
        '
        'swf_Ind4
        '
        Me.swf_Ind4.Enabled = True
        Me.swf_Ind4.Location = New System.Drawing.Point(287, 5)
        Me.swf_Ind4.Name = "swf_Ind4"
        Me.swf_Ind4.OcxState = CType(resources.GetObject("swf_Ind4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind4.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind4.TabIndex = 67
        '
        'swf_Ind3
        '
        Me.swf_Ind3.Enabled = True
        Me.swf_Ind3.Location = New System.Drawing.Point(193, 5)
        Me.swf_Ind3.Name = "swf_Ind3"
        Me.swf_Ind3.OcxState = CType(resources.GetObject("swf_Ind3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind3.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind3.TabIndex = 66
        '
        'swf_Ind2
        '
        Me.swf_Ind2.Enabled = True
        Me.swf_Ind2.Location = New System.Drawing.Point(99, 5)
        Me.swf_Ind2.Name = "swf_Ind2"
        Me.swf_Ind2.OcxState = CType(resources.GetObject("swf_Ind2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind2.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind2.TabIndex = 65
        '
        'swf_Ind1
        '
        Me.swf_Ind1.Enabled = True
        Me.swf_Ind1.Location = New System.Drawing.Point(5, 5)
        Me.swf_Ind1.Name = "swf_Ind1"
        Me.swf_Ind1.OcxState = CType(resources.GetObject("swf_Ind1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind1.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind1.TabIndex = 64
        '
        'swf_Flag3
        '
        Me.swf_Flag3.Enabled = True
        Me.swf_Flag3.Location = New System.Drawing.Point(3, 33)
        Me.swf_Flag3.Name = "swf_Flag3"
        Me.swf_Flag3.OcxState = CType(resources.GetObject("swf_Flag3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag3.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag3.TabIndex = 106
        '
        'swf_Flag2
        '
        Me.swf_Flag2.Enabled = True
        Me.swf_Flag2.Location = New System.Drawing.Point(282, 300)
        Me.swf_Flag2.Name = "swf_Flag2"
        Me.swf_Flag2.OcxState = CType(resources.GetObject("swf_Flag2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag2.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag2.TabIndex = 97
        '
        'swf_Flag1
        '
        Me.swf_Flag1.Enabled = True
        Me.swf_Flag1.Location = New System.Drawing.Point(149, 300)
        Me.swf_Flag1.Name = "swf_Flag1"
        Me.swf_Flag1.OcxState = CType(resources.GetObject("swf_Flag1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag1.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag1.TabIndex = 88
        '
        'rdbtn_LF
        '
        Me.rdbtn_LF.AutoSize = True
        Me.rdbtn_LF.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_LF.Location = New System.Drawing.Point(40, 323)
        Me.rdbtn_LF.Name = "rdbtn_LF"
        Me.rdbtn_LF.Size = New System.Drawing.Size(92, 17)
        Me.rdbtn_LF.TabIndex = 127
        Me.rdbtn_LF.TabStop = True
        Me.rdbtn_LF.Text = "Latched Flags"
        Me.rdbtn_LF.UseVisualStyleBackColor = False
        '
        'rdbtn_RF
        '
        Me.rdbtn_RF.AutoSize = True
        Me.rdbtn_RF.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_RF.Location = New System.Drawing.Point(40, 302)
        Me.rdbtn_RF.Name = "rdbtn_RF"
        Me.rdbtn_RF.Size = New System.Drawing.Size(90, 17)
        Me.rdbtn_RF.TabIndex = 126
        Me.rdbtn_RF.TabStop = True
        Me.rdbtn_RF.Text = "Regular Flags"
        Me.rdbtn_RF.UseVisualStyleBackColor = False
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
        Me.btn_Apply.Location = New System.Drawing.Point(31, 392)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(106, 50)
        Me.btn_Apply.TabIndex = 125
        Me.btn_Apply.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'btn_LF
        '
        Me.btn_LF.BackColor = System.Drawing.Color.Transparent
        Me.btn_LF.BackgroundImage = CType(resources.GetObject("btn_LF.BackgroundImage"), System.Drawing.Image)
        Me.btn_LF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_LF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LF.FlatAppearance.BorderSize = 0
        Me.btn_LF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_LF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_LF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LF.ForeColor = System.Drawing.Color.White
        Me.btn_LF.Location = New System.Drawing.Point(31, 345)
        Me.btn_LF.Name = "btn_LF"
        Me.btn_LF.Size = New System.Drawing.Size(106, 50)
        Me.btn_LF.TabIndex = 128
        Me.btn_LF.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.swf_Ind10)
        Me.Panel1.Controls.Add(Me.swf_Ind9)
        Me.Panel1.Controls.Add(Me.swf_Ind8)
        Me.Panel1.Controls.Add(Me.swf_Ind7)
        Me.Panel1.Controls.Add(Me.swf_Ind6)
        Me.Panel1.Controls.Add(Me.swf_Ind5)
        Me.Panel1.Controls.Add(Me.swf_Ind4)
        Me.Panel1.Controls.Add(Me.swf_Ind3)
        Me.Panel1.Controls.Add(Me.swf_Ind2)
        Me.Panel1.Controls.Add(Me.swf_Ind1)
        Me.Panel1.Location = New System.Drawing.Point(30, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(940, 242)
        Me.Panel1.TabIndex = 129
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.Location = New System.Drawing.Point(569, 210)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(84, 13)
        Me.TextBox10.TabIndex = 89
        Me.TextBox10.Text = "Output Power"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Location = New System.Drawing.Point(287, 210)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(84, 13)
        Me.TextBox9.TabIndex = 88
        Me.TextBox9.Text = "Input Power"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Location = New System.Drawing.Point(193, 210)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(84, 13)
        Me.TextBox8.TabIndex = 87
        Me.TextBox8.Text = "CS3"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Location = New System.Drawing.Point(851, 210)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(84, 13)
        Me.TextBox7.TabIndex = 86
        Me.TextBox7.Text = "Frequency"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Location = New System.Drawing.Point(757, 210)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(84, 13)
        Me.TextBox6.TabIndex = 85
        Me.TextBox6.Text = "Duty Cycle"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Location = New System.Drawing.Point(663, 210)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(84, 13)
        Me.TextBox5.TabIndex = 84
        Me.TextBox5.Text = "Temperature"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(475, 210)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(84, 13)
        Me.TextBox4.TabIndex = 83
        Me.TextBox4.Text = "Output Current"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(381, 210)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(84, 13)
        Me.TextBox3.TabIndex = 82
        Me.TextBox3.Text = "Output Voltage"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(99, 210)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(84, 13)
        Me.TextBox2.TabIndex = 81
        Me.TextBox2.Text = "Input Current"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(5, 210)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(84, 13)
        Me.TextBox1.TabIndex = 80
        Me.TextBox1.Text = "Input Voltage"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'swf_Ind10
        '
        Me.swf_Ind10.Enabled = True
        Me.swf_Ind10.Location = New System.Drawing.Point(851, 5)
        Me.swf_Ind10.Name = "swf_Ind10"
        Me.swf_Ind10.OcxState = CType(resources.GetObject("swf_Ind10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Ind10.Size = New System.Drawing.Size(84, 220)
        Me.swf_Ind10.TabIndex = 73
        '
        'swf_Flag4
        '
        Me.swf_Flag4.Enabled = True
        Me.swf_Flag4.Location = New System.Drawing.Point(183, 33)
        Me.swf_Flag4.Name = "swf_Flag4"
        Me.swf_Flag4.OcxState = CType(resources.GetObject("swf_Flag4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag4.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag4.TabIndex = 130
        '
        'swf_Flag5
        '
        Me.swf_Flag5.Enabled = True
        Me.swf_Flag5.Location = New System.Drawing.Point(363, 33)
        Me.swf_Flag5.Name = "swf_Flag5"
        Me.swf_Flag5.OcxState = CType(resources.GetObject("swf_Flag5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag5.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag5.TabIndex = 131
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.TextBox17)
        Me.Panel2.Controls.Add(Me.TextBox18)
        Me.Panel2.Controls.Add(Me.TextBox19)
        Me.Panel2.Controls.Add(Me.TextBox20)
        Me.Panel2.Controls.Add(Me.TextBox15)
        Me.Panel2.Controls.Add(Me.TextBox16)
        Me.Panel2.Controls.Add(Me.TextBox13)
        Me.Panel2.Controls.Add(Me.TextBox14)
        Me.Panel2.Controls.Add(Me.swf_Flag10)
        Me.Panel2.Controls.Add(Me.swf_Flag9)
        Me.Panel2.Controls.Add(Me.swf_Flag8)
        Me.Panel2.Controls.Add(Me.swf_Flag7)
        Me.Panel2.Controls.Add(Me.swf_Flag6)
        Me.Panel2.Controls.Add(Me.swf_Flag5)
        Me.Panel2.Controls.Add(Me.swf_Flag4)
        Me.Panel2.Controls.Add(Me.swf_Flag3)
        Me.Panel2.Location = New System.Drawing.Point(430, 267)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(542, 245)
        Me.Panel2.TabIndex = 132
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox17.Location = New System.Drawing.Point(1285, 6)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(84, 13)
        Me.TextBox17.TabIndex = 146
        Me.TextBox17.Text = "Flag Reg 3"
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox18.Location = New System.Drawing.Point(1105, 6)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(84, 13)
        Me.TextBox18.TabIndex = 145
        Me.TextBox18.Text = "Flag Reg 2"
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox19.Location = New System.Drawing.Point(925, 6)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(84, 13)
        Me.TextBox19.TabIndex = 144
        Me.TextBox19.Text = "Flag Reg 1"
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox20.Location = New System.Drawing.Point(745, 6)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(84, 13)
        Me.TextBox20.TabIndex = 143
        Me.TextBox20.Text = "STATUS_CML"
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox15.Location = New System.Drawing.Point(565, 6)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(84, 13)
        Me.TextBox15.TabIndex = 142
        Me.TextBox15.Text = "STATUS_TEMP"
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox16.Location = New System.Drawing.Point(385, 6)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(84, 13)
        Me.TextBox16.TabIndex = 141
        Me.TextBox16.Text = "STATUS_INPUT"
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox13.Location = New System.Drawing.Point(205, 6)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(84, 13)
        Me.TextBox13.TabIndex = 140
        Me.TextBox13.Text = "STATUS_IOUT"
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox14.Location = New System.Drawing.Point(25, 6)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(84, 13)
        Me.TextBox14.TabIndex = 139
        Me.TextBox14.Text = "STATUS_VOUT"
        '
        'swf_Flag10
        '
        Me.swf_Flag10.Enabled = True
        Me.swf_Flag10.Location = New System.Drawing.Point(1264, 33)
        Me.swf_Flag10.Name = "swf_Flag10"
        Me.swf_Flag10.OcxState = CType(resources.GetObject("swf_Flag10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag10.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag10.TabIndex = 136
        '
        'swf_Flag9
        '
        Me.swf_Flag9.Enabled = True
        Me.swf_Flag9.Location = New System.Drawing.Point(1084, 33)
        Me.swf_Flag9.Name = "swf_Flag9"
        Me.swf_Flag9.OcxState = CType(resources.GetObject("swf_Flag9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag9.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag9.TabIndex = 135
        '
        'swf_Flag8
        '
        Me.swf_Flag8.Enabled = True
        Me.swf_Flag8.Location = New System.Drawing.Point(904, 33)
        Me.swf_Flag8.Name = "swf_Flag8"
        Me.swf_Flag8.OcxState = CType(resources.GetObject("swf_Flag8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag8.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag8.TabIndex = 134
        '
        'swf_Flag7
        '
        Me.swf_Flag7.Enabled = True
        Me.swf_Flag7.Location = New System.Drawing.Point(723, 33)
        Me.swf_Flag7.Name = "swf_Flag7"
        Me.swf_Flag7.OcxState = CType(resources.GetObject("swf_Flag7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag7.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag7.TabIndex = 133
        '
        'swf_Flag6
        '
        Me.swf_Flag6.Enabled = True
        Me.swf_Flag6.Location = New System.Drawing.Point(543, 33)
        Me.swf_Flag6.Name = "swf_Flag6"
        Me.swf_Flag6.OcxState = CType(resources.GetObject("swf_Flag6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Flag6.Size = New System.Drawing.Size(200, 194)
        Me.swf_Flag6.TabIndex = 132
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.Location = New System.Drawing.Point(300, 273)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(84, 13)
        Me.TextBox11.TabIndex = 134
        Me.TextBox11.Text = "STATUS_WORD"
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox12.Location = New System.Drawing.Point(167, 273)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(84, 13)
        Me.TextBox12.TabIndex = 133
        Me.TextBox12.Text = "STATUS_BYTE"
        '
        'lbl_CFF
        '
        Me.lbl_CFF.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CFF.ForeColor = System.Drawing.Color.Black
        Me.lbl_CFF.Location = New System.Drawing.Point(31, 465)
        Me.lbl_CFF.Name = "lbl_CFF"
        Me.lbl_CFF.Size = New System.Drawing.Size(106, 16)
        Me.lbl_CFF.TabIndex = 135
        Me.lbl_CFF.Text = "Current : CS3 OCP"
        Me.lbl_CFF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_PFF
        '
        Me.lbl_PFF.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PFF.ForeColor = System.Drawing.Color.Black
        Me.lbl_PFF.Location = New System.Drawing.Point(31, 446)
        Me.lbl_PFF.Name = "lbl_PFF"
        Me.lbl_PFF.Size = New System.Drawing.Size(106, 16)
        Me.lbl_PFF.TabIndex = 136
        Me.lbl_PFF.Text = "Previous : CS3 OCP"
        Me.lbl_PFF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_IndFlags
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.lbl_PFF)
        Me.Controls.Add(Me.lbl_CFF)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_LF)
        Me.Controls.Add(Me.rdbtn_LF)
        Me.Controls.Add(Me.rdbtn_RF)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.swf_Flag2)
        Me.Controls.Add(Me.swf_Flag1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_IndFlags"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_IndFlags"
        CType(Me.swf_Ind9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Ind8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Ind7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Ind6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Ind5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Ind4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Ind3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Ind2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Ind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.swf_Ind10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.swf_Flag10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swf_Flag6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents swf_Ind9 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind8 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind7 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind6 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind5 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind4 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind3 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind2 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind1 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Flag3 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Flag2 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Flag1 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents rdbtn_LF As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtn_RF As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Apply As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btn_LF As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents swf_Flag4 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Flag5 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents swf_Flag10 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Flag9 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Flag8 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Flag7 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Flag6 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents swf_Ind10 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CFF As System.Windows.Forms.Label
    Friend WithEvents lbl_PFF As System.Windows.Forms.Label
End Class
