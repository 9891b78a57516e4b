<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Tools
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Tools))
        Me.btn_SaveBoard = New System.Windows.Forms.Button
        Me.btn_LoadBoard = New System.Windows.Forms.Button
        Me.btn_LoadReg = New System.Windows.Forms.Button
        Me.btn_SaveReg = New System.Windows.Forms.Button
        Me.pctbx1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBoard = New System.Windows.Forms.SaveFileDialog
        Me.LoadBoard = New System.Windows.Forms.OpenFileDialog
        Me.btn_HexGen = New System.Windows.Forms.Button
        Me.btn_LoadGUI = New System.Windows.Forms.Button
        Me.btn_SaveGUI = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.lbln2 = New System.Windows.Forms.Label
        Me.lbln1 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.lblrf = New System.Windows.Forms.Label
        Me.lblbf = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.btn_Load = New System.Windows.Forms.Button
        Me.btn_EEPROM = New System.Windows.Forms.Button
        Me.btn_Hex = New System.Windows.Forms.Button
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        CType(Me.pctbx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_SaveBoard
        '
        Me.btn_SaveBoard.BackColor = System.Drawing.Color.Transparent
        Me.btn_SaveBoard.BackgroundImage = CType(resources.GetObject("btn_SaveBoard.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveBoard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_SaveBoard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_SaveBoard.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_SaveBoard.FlatAppearance.BorderSize = 0
        Me.btn_SaveBoard.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_SaveBoard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_SaveBoard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveBoard.ForeColor = System.Drawing.Color.Transparent
        Me.btn_SaveBoard.Location = New System.Drawing.Point(168, 150)
        Me.btn_SaveBoard.Name = "btn_SaveBoard"
        Me.btn_SaveBoard.Size = New System.Drawing.Size(33, 27)
        Me.btn_SaveBoard.TabIndex = 10
        Me.btn_SaveBoard.TabStop = False
        Me.btn_SaveBoard.Tag = ""
        Me.btn_SaveBoard.UseVisualStyleBackColor = False
        '
        'btn_LoadBoard
        '
        Me.btn_LoadBoard.BackColor = System.Drawing.Color.Transparent
        Me.btn_LoadBoard.BackgroundImage = CType(resources.GetObject("btn_LoadBoard.BackgroundImage"), System.Drawing.Image)
        Me.btn_LoadBoard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_LoadBoard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LoadBoard.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_LoadBoard.FlatAppearance.BorderSize = 0
        Me.btn_LoadBoard.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_LoadBoard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_LoadBoard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LoadBoard.ForeColor = System.Drawing.Color.Transparent
        Me.btn_LoadBoard.Location = New System.Drawing.Point(157, 57)
        Me.btn_LoadBoard.Name = "btn_LoadBoard"
        Me.btn_LoadBoard.Size = New System.Drawing.Size(33, 27)
        Me.btn_LoadBoard.TabIndex = 11
        Me.btn_LoadBoard.TabStop = False
        Me.btn_LoadBoard.Tag = ""
        Me.btn_LoadBoard.UseVisualStyleBackColor = False
        '
        'btn_LoadReg
        '
        Me.btn_LoadReg.BackColor = System.Drawing.Color.Transparent
        Me.btn_LoadReg.BackgroundImage = CType(resources.GetObject("btn_LoadReg.BackgroundImage"), System.Drawing.Image)
        Me.btn_LoadReg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_LoadReg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LoadReg.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_LoadReg.FlatAppearance.BorderSize = 0
        Me.btn_LoadReg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_LoadReg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_LoadReg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LoadReg.ForeColor = System.Drawing.Color.Transparent
        Me.btn_LoadReg.Location = New System.Drawing.Point(108, 57)
        Me.btn_LoadReg.Name = "btn_LoadReg"
        Me.btn_LoadReg.Size = New System.Drawing.Size(33, 27)
        Me.btn_LoadReg.TabIndex = 12
        Me.btn_LoadReg.TabStop = False
        Me.btn_LoadReg.Tag = ""
        Me.btn_LoadReg.UseVisualStyleBackColor = False
        '
        'btn_SaveReg
        '
        Me.btn_SaveReg.BackColor = System.Drawing.Color.Transparent
        Me.btn_SaveReg.BackgroundImage = CType(resources.GetObject("btn_SaveReg.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveReg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_SaveReg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_SaveReg.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_SaveReg.FlatAppearance.BorderSize = 0
        Me.btn_SaveReg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_SaveReg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_SaveReg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveReg.ForeColor = System.Drawing.Color.Transparent
        Me.btn_SaveReg.Location = New System.Drawing.Point(129, 150)
        Me.btn_SaveReg.Name = "btn_SaveReg"
        Me.btn_SaveReg.Size = New System.Drawing.Size(33, 27)
        Me.btn_SaveReg.TabIndex = 13
        Me.btn_SaveReg.TabStop = False
        Me.btn_SaveReg.Tag = ""
        Me.btn_SaveReg.UseVisualStyleBackColor = False
        '
        'pctbx1
        '
        Me.pctbx1.BackColor = System.Drawing.Color.Transparent
        Me.pctbx1.BackgroundImage = CType(resources.GetObject("pctbx1.BackgroundImage"), System.Drawing.Image)
        Me.pctbx1.Location = New System.Drawing.Point(145, 54)
        Me.pctbx1.Name = "pctbx1"
        Me.pctbx1.Size = New System.Drawing.Size(7, 27)
        Me.pctbx1.TabIndex = 14
        Me.pctbx1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(225, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(7, 27)
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(246, 151)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(7, 27)
        Me.PictureBox3.TabIndex = 16
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 10
        '
        'LoadBoard
        '
        Me.LoadBoard.FileName = "OpenFileDialog1"
        '
        'btn_HexGen
        '
        Me.btn_HexGen.BackColor = System.Drawing.Color.Transparent
        Me.btn_HexGen.BackgroundImage = CType(resources.GetObject("btn_HexGen.BackgroundImage"), System.Drawing.Image)
        Me.btn_HexGen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_HexGen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_HexGen.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_HexGen.FlatAppearance.BorderSize = 0
        Me.btn_HexGen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_HexGen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_HexGen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_HexGen.ForeColor = System.Drawing.Color.Transparent
        Me.btn_HexGen.Location = New System.Drawing.Point(259, 152)
        Me.btn_HexGen.Name = "btn_HexGen"
        Me.btn_HexGen.Size = New System.Drawing.Size(53, 27)
        Me.btn_HexGen.TabIndex = 20
        Me.btn_HexGen.TabStop = False
        Me.btn_HexGen.Tag = ""
        Me.btn_HexGen.UseVisualStyleBackColor = False
        Me.btn_HexGen.Visible = False
        '
        'btn_LoadGUI
        '
        Me.btn_LoadGUI.BackColor = System.Drawing.Color.Transparent
        Me.btn_LoadGUI.BackgroundImage = CType(resources.GetObject("btn_LoadGUI.BackgroundImage"), System.Drawing.Image)
        Me.btn_LoadGUI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_LoadGUI.Enabled = False
        Me.btn_LoadGUI.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_LoadGUI.FlatAppearance.BorderSize = 0
        Me.btn_LoadGUI.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_LoadGUI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_LoadGUI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LoadGUI.ForeColor = System.Drawing.Color.Transparent
        Me.btn_LoadGUI.Location = New System.Drawing.Point(601, 143)
        Me.btn_LoadGUI.Name = "btn_LoadGUI"
        Me.btn_LoadGUI.Size = New System.Drawing.Size(33, 27)
        Me.btn_LoadGUI.TabIndex = 19
        Me.btn_LoadGUI.TabStop = False
        Me.btn_LoadGUI.Tag = ""
        Me.btn_LoadGUI.UseVisualStyleBackColor = False
        Me.btn_LoadGUI.Visible = False
        '
        'btn_SaveGUI
        '
        Me.btn_SaveGUI.BackColor = System.Drawing.Color.Transparent
        Me.btn_SaveGUI.BackgroundImage = CType(resources.GetObject("btn_SaveGUI.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveGUI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_SaveGUI.Enabled = False
        Me.btn_SaveGUI.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_SaveGUI.FlatAppearance.BorderSize = 0
        Me.btn_SaveGUI.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_SaveGUI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_SaveGUI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveGUI.ForeColor = System.Drawing.Color.Transparent
        Me.btn_SaveGUI.Location = New System.Drawing.Point(562, 143)
        Me.btn_SaveGUI.Name = "btn_SaveGUI"
        Me.btn_SaveGUI.Size = New System.Drawing.Size(33, 27)
        Me.btn_SaveGUI.TabIndex = 18
        Me.btn_SaveGUI.TabStop = False
        Me.btn_SaveGUI.Tag = ""
        Me.btn_SaveGUI.UseVisualStyleBackColor = False
        Me.btn_SaveGUI.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(316, 151)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(7, 27)
        Me.PictureBox4.TabIndex = 22
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'lbln2
        '
        Me.lbln2.AutoSize = True
        Me.lbln2.BackColor = System.Drawing.Color.Transparent
        Me.lbln2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbln2.ForeColor = System.Drawing.Color.Gray
        Me.lbln2.Location = New System.Drawing.Point(195, 73)
        Me.lbln2.Name = "lbln2"
        Me.lbln2.Size = New System.Drawing.Size(184, 13)
        Me.lbln2.TabIndex = 31
        Me.lbln2.Text = "Register settings loaded from :"
        '
        'lbln1
        '
        Me.lbln1.AutoSize = True
        Me.lbln1.BackColor = System.Drawing.Color.Transparent
        Me.lbln1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbln1.ForeColor = System.Drawing.Color.Gray
        Me.lbln1.Location = New System.Drawing.Point(195, 56)
        Me.lbln1.Name = "lbln1"
        Me.lbln1.Size = New System.Drawing.Size(171, 13)
        Me.lbln1.TabIndex = 30
        Me.lbln1.Text = "Board settings loaded from :"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImage = CType(resources.GetObject("PictureBox6.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(387, 143)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(137, 45)
        Me.PictureBox6.TabIndex = 29
        Me.PictureBox6.TabStop = False
        '
        'lblrf
        '
        Me.lblrf.AutoSize = True
        Me.lblrf.BackColor = System.Drawing.Color.Transparent
        Me.lblrf.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrf.ForeColor = System.Drawing.Color.Gray
        Me.lblrf.Location = New System.Drawing.Point(376, 74)
        Me.lblrf.Name = "lblrf"
        Me.lblrf.Size = New System.Drawing.Size(0, 12)
        Me.lblrf.TabIndex = 32
        '
        'lblbf
        '
        Me.lblbf.AutoSize = True
        Me.lblbf.BackColor = System.Drawing.Color.Transparent
        Me.lblbf.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbf.ForeColor = System.Drawing.Color.Gray
        Me.lblbf.Location = New System.Drawing.Point(364, 57)
        Me.lblbf.Name = "lblbf"
        Me.lblbf.Size = New System.Drawing.Size(0, 12)
        Me.lblbf.TabIndex = 33
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.BackgroundImage = CType(resources.GetObject("Button9.BackgroundImage"), System.Drawing.Image)
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.ForeColor = System.Drawing.Color.Transparent
        Me.Button9.Location = New System.Drawing.Point(138, 39)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(20, 8)
        Me.Button9.TabIndex = 40
        Me.Button9.TabStop = False
        Me.Button9.Tag = ""
        Me.Button9.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        Me.btn_Save.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save.BackgroundImage = CType(resources.GetObject("btn_Save.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Save.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Save.FlatAppearance.BorderSize = 0
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.ForeColor = System.Drawing.Color.Transparent
        Me.btn_Save.Location = New System.Drawing.Point(167, 14)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(20, 20)
        Me.btn_Save.TabIndex = 39
        Me.btn_Save.TabStop = False
        Me.btn_Save.Tag = ""
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'btn_Load
        '
        Me.btn_Load.BackColor = System.Drawing.Color.Transparent
        Me.btn_Load.BackgroundImage = CType(resources.GetObject("btn_Load.BackgroundImage"), System.Drawing.Image)
        Me.btn_Load.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Load.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Load.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Load.FlatAppearance.BorderSize = 0
        Me.btn_Load.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_Load.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Load.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Load.ForeColor = System.Drawing.Color.Transparent
        Me.btn_Load.Location = New System.Drawing.Point(138, 14)
        Me.btn_Load.Name = "btn_Load"
        Me.btn_Load.Size = New System.Drawing.Size(20, 20)
        Me.btn_Load.TabIndex = 38
        Me.btn_Load.TabStop = False
        Me.btn_Load.Tag = ""
        Me.btn_Load.UseVisualStyleBackColor = False
        '
        'btn_EEPROM
        '
        Me.btn_EEPROM.BackColor = System.Drawing.Color.Transparent
        Me.btn_EEPROM.BackgroundImage = CType(resources.GetObject("btn_EEPROM.BackgroundImage"), System.Drawing.Image)
        Me.btn_EEPROM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_EEPROM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_EEPROM.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_EEPROM.FlatAppearance.BorderSize = 0
        Me.btn_EEPROM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_EEPROM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_EEPROM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_EEPROM.ForeColor = System.Drawing.Color.Transparent
        Me.btn_EEPROM.Location = New System.Drawing.Point(240, 14)
        Me.btn_EEPROM.Name = "btn_EEPROM"
        Me.btn_EEPROM.Size = New System.Drawing.Size(20, 20)
        Me.btn_EEPROM.TabIndex = 41
        Me.btn_EEPROM.TabStop = False
        Me.btn_EEPROM.Tag = ""
        Me.btn_EEPROM.UseVisualStyleBackColor = False
        '
        'btn_Hex
        '
        Me.btn_Hex.BackColor = System.Drawing.Color.Transparent
        Me.btn_Hex.BackgroundImage = CType(resources.GetObject("btn_Hex.BackgroundImage"), System.Drawing.Image)
        Me.btn_Hex.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Hex.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Hex.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Hex.FlatAppearance.BorderSize = 0
        Me.btn_Hex.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_Hex.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Hex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Hex.ForeColor = System.Drawing.Color.Transparent
        Me.btn_Hex.Location = New System.Drawing.Point(197, 14)
        Me.btn_Hex.Name = "btn_Hex"
        Me.btn_Hex.Size = New System.Drawing.Size(20, 20)
        Me.btn_Hex.TabIndex = 47
        Me.btn_Hex.TabStop = False
        Me.btn_Hex.Tag = ""
        Me.btn_Hex.UseVisualStyleBackColor = False
        '
        'BackgroundWorker1
        '
        '
        'frm_Tools
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(785, 95)
        Me.Controls.Add(Me.btn_Hex)
        Me.Controls.Add(Me.btn_EEPROM)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.btn_Load)
        Me.Controls.Add(Me.lblbf)
        Me.Controls.Add(Me.lblrf)
        Me.Controls.Add(Me.lbln2)
        Me.Controls.Add(Me.lbln1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.btn_HexGen)
        Me.Controls.Add(Me.btn_LoadGUI)
        Me.Controls.Add(Me.btn_SaveGUI)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.pctbx1)
        Me.Controls.Add(Me.btn_SaveReg)
        Me.Controls.Add(Me.btn_LoadReg)
        Me.Controls.Add(Me.btn_LoadBoard)
        Me.Controls.Add(Me.btn_SaveBoard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Tools"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Tools_Dash"
        CType(Me.pctbx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_SaveBoard As System.Windows.Forms.Button
    Friend WithEvents btn_LoadBoard As System.Windows.Forms.Button
    Friend WithEvents btn_LoadReg As System.Windows.Forms.Button
    Friend WithEvents btn_SaveReg As System.Windows.Forms.Button
    Friend WithEvents pctbx1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SaveBoard As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LoadBoard As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btn_HexGen As System.Windows.Forms.Button
    Friend WithEvents btn_LoadGUI As System.Windows.Forms.Button
    Friend WithEvents btn_SaveGUI As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lbln2 As System.Windows.Forms.Label
    Friend WithEvents lbln1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents lblrf As System.Windows.Forms.Label
    Friend WithEvents lblbf As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_EEPROM As System.Windows.Forms.Button
    Friend WithEvents btn_Hex As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
