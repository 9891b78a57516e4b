<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Reset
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Reset))
        Me.swf_Pwd = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.txb_num = New System.Windows.Forms.Label
        Me.lbl_name = New System.Windows.Forms.Label
        Me.lbl_warn = New System.Windows.Forms.Label
        Me.btn_close = New System.Windows.Forms.Button
        CType(Me.swf_Pwd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_Pwd
        '
        Me.swf_Pwd.Enabled = True
        Me.swf_Pwd.Location = New System.Drawing.Point(400, 232)
        Me.swf_Pwd.Name = "swf_Pwd"
        Me.swf_Pwd.OcxState = CType(resources.GetObject("swf_Pwd.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Pwd.Size = New System.Drawing.Size(200, 140)
        Me.swf_Pwd.TabIndex = 1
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
        Me.txb_num.TabIndex = 6
        Me.txb_num.Text = "1 2 A B"
        Me.txb_num.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_name
        '
        Me.lbl_name.AutoSize = True
        Me.lbl_name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_name.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.lbl_name.Location = New System.Drawing.Point(418, 150)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(164, 14)
        Me.lbl_name.TabIndex = 7
        Me.lbl_name.Text = "Enter Old Chip Password"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_warn
        '
        Me.lbl_warn.AutoSize = True
        Me.lbl_warn.BackColor = System.Drawing.Color.Transparent
        Me.lbl_warn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_warn.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_warn.Location = New System.Drawing.Point(444, 195)
        Me.lbl_warn.Name = "lbl_warn"
        Me.lbl_warn.Size = New System.Drawing.Size(115, 13)
        Me.lbl_warn.TabIndex = 10
        Me.lbl_warn.Text = "* Invaild Password"
        Me.lbl_warn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.btn_close.Location = New System.Drawing.Point(588, 133)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(30, 30)
        Me.btn_close.TabIndex = 11
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'frm_Reset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.BackgroundImage = My.Resources.Resources.bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.lbl_warn)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.txb_num)
        Me.Controls.Add(Me.swf_Pwd)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Reset"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Reset"
        CType(Me.swf_Pwd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents swf_Pwd As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents txb_num As System.Windows.Forms.Label
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents lbl_warn As System.Windows.Forms.Label
    Friend WithEvents btn_close As System.Windows.Forms.Button
End Class
