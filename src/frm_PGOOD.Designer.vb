<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PGOOD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PGOOD))
        Me.swf_PGOOD = New AxShockwaveFlashObjects.AxShockwaveFlash
        CType(Me.swf_PGOOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_PGOOD
        '
        Me.swf_PGOOD.Enabled = True
        Me.swf_PGOOD.Location = New System.Drawing.Point(0, 0)
        Me.swf_PGOOD.Name = "swf_PGOOD"
        Me.swf_PGOOD.OcxState = CType(resources.GetObject("swf_PGOOD.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_PGOOD.Size = New System.Drawing.Size(1000, 524)
        Me.swf_PGOOD.TabIndex = 1
        '
        'frm_PGOOD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.swf_PGOOD)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PGOOD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_PGOOD"
        CType(Me.swf_PGOOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents swf_PGOOD As AxShockwaveFlashObjects.AxShockwaveFlash

End Class
