<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pwd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pwd))
        Me.swf_Pwd = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txb_num = New System.Windows.Forms.Label()
        Me.lbl_warn = New System.Windows.Forms.Label()
        Me.ckb_remember = New System.Windows.Forms.CheckBox()
        CType(Me.swf_Pwd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_Pwd
        '
        Me.swf_Pwd.Enabled = True
        Me.swf_Pwd.Location = New System.Drawing.Point(400, 238)
        Me.swf_Pwd.Name = "swf_Pwd"
        Me.swf_Pwd.OcxState = CType(resources.GetObject("swf_Pwd.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Pwd.Size = New System.Drawing.Size(200, 140)
        Me.swf_Pwd.TabIndex = 0
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Transparent
        Me.btn_close.BackgroundImage = My.Resources.Resources.close
        Me.btn_close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_close.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_close.FlatAppearance.BorderSize = 0
        Me.btn_close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_close.ForeColor = System.Drawing.Color.Transparent
        Me.btn_close.Location = New System.Drawing.Point(587, 134)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(30, 30)
        Me.btn_close.TabIndex = 3
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(430, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Enter Chip Password"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txb_num
        '
        Me.txb_num.AutoSize = True
        Me.txb_num.BackColor = System.Drawing.Color.Transparent
        Me.txb_num.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txb_num.ForeColor = System.Drawing.Color.Firebrick
        Me.txb_num.Location = New System.Drawing.Point(456, 170)
        Me.txb_num.Name = "txb_num"
        Me.txb_num.Size = New System.Drawing.Size(88, 23)
        Me.txb_num.TabIndex = 5
        Me.txb_num.Text = "1 2 A B"
        Me.txb_num.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_warn
        '
        Me.lbl_warn.AutoSize = True
        Me.lbl_warn.BackColor = System.Drawing.Color.Transparent
        Me.lbl_warn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_warn.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_warn.Location = New System.Drawing.Point(443, 195)
        Me.lbl_warn.Name = "lbl_warn"
        Me.lbl_warn.Size = New System.Drawing.Size(115, 13)
        Me.lbl_warn.TabIndex = 6
        Me.lbl_warn.Text = "* Invaild Password"
        Me.lbl_warn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckb_remember
        '
        Me.ckb_remember.AutoSize = True
        Me.ckb_remember.BackColor = System.Drawing.Color.Transparent
        Me.ckb_remember.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.ckb_remember.Location = New System.Drawing.Point(437, 214)
        Me.ckb_remember.Name = "ckb_remember"
        Me.ckb_remember.Size = New System.Drawing.Size(126, 17)
        Me.ckb_remember.TabIndex = 7
        Me.ckb_remember.Text = "Remember Password"
        Me.ckb_remember.UseVisualStyleBackColor = False
        '
        'frm_Pwd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.BackgroundImage = My.Resources.Resources.bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.ckb_remember)
        Me.Controls.Add(Me.lbl_warn)
        Me.Controls.Add(Me.txb_num)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.swf_Pwd)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(283, 0)
        Me.Name = "frm_Pwd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Pwd"
        CType(Me.swf_Pwd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents swf_Pwd As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txb_num As System.Windows.Forms.Label
    Friend WithEvents lbl_warn As System.Windows.Forms.Label
    Friend WithEvents ckb_remember As System.Windows.Forms.CheckBox
End Class
