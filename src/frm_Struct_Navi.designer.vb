<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Struct_Navi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Struct_Navi))
        Me.swf_Struct_Navi = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.lbl_Dev = New System.Windows.Forms.Label
        Me.lbl_WinName = New System.Windows.Forms.Label
        CType(Me.swf_Struct_Navi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_Struct_Navi
        '
        Me.swf_Struct_Navi.Enabled = True
        Me.swf_Struct_Navi.Location = New System.Drawing.Point(400, 0)
        Me.swf_Struct_Navi.Name = "swf_Struct_Navi"
        Me.swf_Struct_Navi.OcxState = CType(resources.GetObject("swf_Struct_Navi.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Struct_Navi.Size = New System.Drawing.Size(600, 35)
        Me.swf_Struct_Navi.TabIndex = 0
        '
        'lbl_Dev
        '
        Me.lbl_Dev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Dev.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Dev.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dev.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_Dev.Location = New System.Drawing.Point(31, 11)
        Me.lbl_Dev.MaximumSize = New System.Drawing.Size(100, 13)
        Me.lbl_Dev.Name = "lbl_Dev"
        Me.lbl_Dev.Size = New System.Drawing.Size(100, 13)
        Me.lbl_Dev.TabIndex = 1
        Me.lbl_Dev.Text = ".. 888 - 50h : "
        Me.lbl_Dev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_WinName
        '
        Me.lbl_WinName.AutoSize = True
        Me.lbl_WinName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WinName.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WinName.ForeColor = System.Drawing.Color.Silver
        Me.lbl_WinName.Location = New System.Drawing.Point(128, 11)
        Me.lbl_WinName.Name = "lbl_WinName"
        Me.lbl_WinName.Size = New System.Drawing.Size(108, 13)
        Me.lbl_WinName.TabIndex = 2
        Me.lbl_WinName.Text = "Register Access"
        '
        'frm_Struct_Navi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 35)
        Me.Controls.Add(Me.lbl_WinName)
        Me.Controls.Add(Me.lbl_Dev)
        Me.Controls.Add(Me.swf_Struct_Navi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Struct_Navi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Struct_Navi"
        CType(Me.swf_Struct_Navi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents swf_Struct_Navi As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents lbl_Dev As System.Windows.Forms.Label
    Friend WithEvents lbl_WinName As System.Windows.Forms.Label
End Class
