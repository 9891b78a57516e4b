<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Spy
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
        Me.ckbx_Read = New System.Windows.Forms.CheckBox
        Me.ckbx_Write = New System.Windows.Forms.CheckBox
        Me.ckbx_Pause = New System.Windows.Forms.CheckBox
        Me.lv = New System.Windows.Forms.ListView
        Me.col_Device = New System.Windows.Forms.ColumnHeader
        Me.col_Address = New System.Windows.Forms.ColumnHeader
        Me.col_Register = New System.Windows.Forms.ColumnHeader
        Me.col_Type = New System.Windows.Forms.ColumnHeader
        Me.col_Value = New System.Windows.Forms.ColumnHeader
        Me.col_Bits = New System.Windows.Forms.ColumnHeader
        Me.col_Data = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'ckbx_Read
        '
        Me.ckbx_Read.AutoSize = True
        Me.ckbx_Read.Checked = True
        Me.ckbx_Read.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbx_Read.Location = New System.Drawing.Point(12, 12)
        Me.ckbx_Read.Name = "ckbx_Read"
        Me.ckbx_Read.TabIndex = 0
        Me.ckbx_Read.Text = "Read"
        Me.ckbx_Read.UseVisualStyleBackColor = True
        '
        'ckbx_Write
        '
        Me.ckbx_Write.AutoSize = True
        Me.ckbx_Write.Checked = True
        Me.ckbx_Write.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbx_Write.Location = New System.Drawing.Point(82, 12)
        Me.ckbx_Write.Name = "ckbx_Write"
        Me.ckbx_Write.TabIndex = 1
        Me.ckbx_Write.Text = "Write"
        Me.ckbx_Write.UseVisualStyleBackColor = True
        '
        'ckbx_Pause
        '
        Me.ckbx_Pause.AutoSize = True
        Me.ckbx_Pause.Location = New System.Drawing.Point(152, 12)
        Me.ckbx_Pause.Name = "ckbx_Pause"
        Me.ckbx_Pause.TabIndex = 2
        Me.ckbx_Pause.Text = "Pause"
        Me.ckbx_Pause.UseVisualStyleBackColor = True
        '
        'lv
        '
        Me.lv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Device, Me.col_Address, Me.col_Register, Me.col_Type, Me.col_Value, Me.col_Bits, Me.col_Data})
        Me.lv.FullRowSelect = True
        Me.lv.Location = New System.Drawing.Point(12, 40)
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(576, 348)
        Me.lv.TabIndex = 3
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'col_Device
        '
        Me.col_Device.Text = "Device"
        Me.col_Device.Width = 80
        '
        'col_Address
        '
        Me.col_Address.Text = "Address"
        Me.col_Address.Width = 70
        '
        'col_Register
        '
        Me.col_Register.Text = "Register"
        Me.col_Register.Width = 80
        '
        'col_Type
        '
        Me.col_Type.Text = "Type"
        Me.col_Type.Width = 50
        '
        'col_Value
        '
        Me.col_Value.Text = "Register Value"
        Me.col_Value.Width = 100
        '
        'col_Bits
        '
        Me.col_Bits.Text = "Bits"
        Me.col_Bits.Width = 70
        '
        'col_Data
        '
        Me.col_Data.Text = "Data"
        Me.col_Data.Width = 100
        '
        'frm_Spy
        '
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.ckbx_Read)
        Me.Controls.Add(Me.ckbx_Write)
        Me.Controls.Add(Me.ckbx_Pause)
        Me.Controls.Add(Me.lv)
        Me.Name = "frm_Spy"
        Me.Text = "I2C Spy"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckbx_Read As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_Write As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_Pause As System.Windows.Forms.CheckBox
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents col_Device As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Address As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Register As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Type As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Value As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Bits As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Data As System.Windows.Forms.ColumnHeader

End Class
