<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Monitor_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Monitor_Main))
        Me.swf_Monitor = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.swf_Monitor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swf_Monitor
        '
        Me.swf_Monitor.Enabled = True
        Me.swf_Monitor.Location = New System.Drawing.Point(0, 0)
        Me.swf_Monitor.Name = "swf_Monitor"
        Me.swf_Monitor.OcxState = CType(resources.GetObject("swf_Monitor.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swf_Monitor.Size = New System.Drawing.Size(1000, 524)
        Me.swf_Monitor.TabIndex = 0
        '
        'Timer1
        '
        '
        'frm_Monitor_Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.swf_Monitor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Monitor_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Monitor_Main"
        CType(Me.swf_Monitor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents swf_Monitor As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
