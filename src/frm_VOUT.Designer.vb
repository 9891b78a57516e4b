<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_VOUT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_VOUT))
        Me.swf_VOUT = New AxShockwaveFlashObjects.AxShockwaveFlash
        CType(Me.swf_VOUT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_VOUT
        '
        Me.swf_VOUT.Enabled = True
        Me.swf_VOUT.Location = New System.Drawing.Point(0, 0)
        Me.swf_VOUT.Name = "swf_VOUT"
        Me.swf_VOUT.OcxState = CType(resources.GetObject("swf_VOUT.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_VOUT.Size = New System.Drawing.Size(1000, 524)
        Me.swf_VOUT.TabIndex = 1
        '
        'frm_VOUT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.swf_VOUT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_VOUT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_VOUT"
        CType(Me.swf_VOUT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
