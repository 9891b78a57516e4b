<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SyncSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SyncSettings))
        Me.swf_SyncSettings = New AxShockwaveFlashObjects.AxShockwaveFlash()
        CType(Me.swf_SyncSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_SyncSettings
        '
        Me.swf_SyncSettings.Enabled = True
        Me.swf_SyncSettings.Location = New System.Drawing.Point(0, 0)
        Me.swf_SyncSettings.Name = "swf_SyncSettings"
        Me.swf_SyncSettings.OcxState = CType(resources.GetObject("swf_SyncSettings.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_SyncSettings.Size = New System.Drawing.Size(1000, 524)
        Me.swf_SyncSettings.TabIndex = 0
        '
        'frm_SyncSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.swf_SyncSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SyncSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_SyncSettings"
        CType(Me.swf_SyncSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents swf_SyncSettings As AxShockwaveFlashObjects.AxShockwaveFlash
End Class
