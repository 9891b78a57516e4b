<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Registers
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
        Me.lv_Reg = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lbl_Value = New System.Windows.Forms.Label()
        Me.txbx_Value = New System.Windows.Forms.TextBox()
        Me.btn_Write = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lv_Reg
        '
        Me.lv_Reg.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lv_Reg.FullRowSelect = True
        Me.lv_Reg.HideSelection = False
        Me.lv_Reg.Location = New System.Drawing.Point(10, 10)
        Me.lv_Reg.MultiSelect = False
        Me.lv_Reg.Name = "lv_Reg"
        Me.lv_Reg.Size = New System.Drawing.Size(820, 504)
        Me.lv_Reg.TabIndex = 0
        Me.lv_Reg.UseCompatibleStateImageBehavior = False
        Me.lv_Reg.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Address"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 400
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Access"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Value"
        Me.ColumnHeader4.Width = 150
        '
        'lbl_Value
        '
        Me.lbl_Value.AutoSize = True
        Me.lbl_Value.ForeColor = System.Drawing.Color.White
        Me.lbl_Value.Location = New System.Drawing.Point(845, 60)
        Me.lbl_Value.Name = "lbl_Value"
        Me.lbl_Value.Text = "New value (hex)"
        '
        'txbx_Value
        '
        Me.txbx_Value.Location = New System.Drawing.Point(845, 80)
        Me.txbx_Value.Name = "txbx_Value"
        Me.txbx_Value.Size = New System.Drawing.Size(140, 20)
        Me.txbx_Value.TabIndex = 1
        '
        'btn_Write
        '
        Me.btn_Write.Location = New System.Drawing.Point(845, 110)
        Me.btn_Write.Name = "btn_Write"
        Me.btn_Write.Size = New System.Drawing.Size(140, 23)
        Me.btn_Write.TabIndex = 2
        Me.btn_Write.Text = "Write"
        Me.btn_Write.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(910, 10)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 3
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'frm_Registers
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.lv_Reg)
        Me.Controls.Add(Me.lbl_Value)
        Me.Controls.Add(Me.txbx_Value)
        Me.Controls.Add(Me.btn_Write)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Registers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Registers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv_Reg As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbl_Value As System.Windows.Forms.Label
    Friend WithEvents txbx_Value As System.Windows.Forms.TextBox
    Friend WithEvents btn_Write As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
