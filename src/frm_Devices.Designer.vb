<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Devices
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
        Me.lbl_Found = New System.Windows.Forms.Label
        Me.clb_Devices = New System.Windows.Forms.CheckedListBox
        Me.btn_Connect = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_Found
        '
        Me.lbl_Found.AutoSize = True
        Me.lbl_Found.ForeColor = System.Drawing.Color.White
        Me.lbl_Found.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Found.Name = "lbl_Found"
        Me.lbl_Found.TabIndex = 0
        '
        'clb_Devices
        '
        Me.clb_Devices.CheckOnClick = True
        Me.clb_Devices.FormattingEnabled = True
        Me.clb_Devices.Location = New System.Drawing.Point(12, 30)
        Me.clb_Devices.Name = "clb_Devices"
        Me.clb_Devices.Size = New System.Drawing.Size(376, 109)
        Me.clb_Devices.TabIndex = 1
        '
        'btn_Connect
        '
        Me.btn_Connect.Location = New System.Drawing.Point(298, 148)
        Me.btn_Connect.Name = "btn_Connect"
        Me.btn_Connect.Size = New System.Drawing.Size(90, 25)
        Me.btn_Connect.TabIndex = 2
        Me.btn_Connect.Text = "Connect"
        Me.btn_Connect.UseVisualStyleBackColor = True
        '
        'frm_Devices
        '
        Me.AcceptButton = Me.btn_Connect
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(400, 185)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_Found)
        Me.Controls.Add(Me.clb_Devices)
        Me.Controls.Add(Me.btn_Connect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_Devices"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Scan for ADP1051"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Found As System.Windows.Forms.Label
    Friend WithEvents clb_Devices As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_Connect As System.Windows.Forms.Button

End Class
