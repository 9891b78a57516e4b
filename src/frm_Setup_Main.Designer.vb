<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Setup_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Setup_Main))
        Me.swf_Setup = New AxShockwaveFlashObjects.AxShockwaveFlash
        CType(Me.swf_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_Setup
        '
        Me.swf_Setup.Enabled = True
        Me.swf_Setup.Location = New System.Drawing.Point(0, 0)
        Me.swf_Setup.Name = "swf_Setup"
        Me.swf_Setup.OcxState = CType(resources.GetObject("swf_Setup.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Setup.Size = New System.Drawing.Size(1000, 524)
        Me.swf_Setup.TabIndex = 0
        '
        'frm_Setup_Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.swf_Setup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Setup_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Setup_Main"
        CType(Me.swf_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents swf_Setup As AxShockwaveFlashObjects.AxShockwaveFlash
End Class
