<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PSON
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PSON))
        Me.swf_PSON = New AxShockwaveFlashObjects.AxShockwaveFlash
        CType(Me.swf_PSON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_PSON
        '
        Me.swf_PSON.Enabled = True
        Me.swf_PSON.Location = New System.Drawing.Point(0, 0)
        Me.swf_PSON.Name = "swf_PSON"
        Me.swf_PSON.OcxState = CType(resources.GetObject("swf_PSON.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_PSON.Size = New System.Drawing.Size(1000, 524)
        Me.swf_PSON.TabIndex = 0
        '
        'frm_PSON
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.swf_PSON)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PSON"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_PSON"
        CType(Me.swf_PSON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents swf_PSON As AxShockwaveFlashObjects.AxShockwaveFlash
End Class
