<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.tmr_Resize = New System.Windows.Forms.Timer(Me.components)
        Me.imlst_Buttons = New System.Windows.Forms.ImageList(Me.components)
        Me.imlst_Unlock = New System.Windows.Forms.ImageList(Me.components)
        Me.imlst_EEPROM = New System.Windows.Forms.ImageList(Me.components)
        Me.imlst_btn = New System.Windows.Forms.ImageList(Me.components)
        Me.imlst_PartLock = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'imlst_Buttons
        '
        Me.imlst_Buttons.ImageStream = CType(resources.GetObject("imlst_Buttons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlst_Buttons.TransparentColor = System.Drawing.Color.Transparent
        Me.imlst_Buttons.Images.SetKeyName(0, "applysetting21.png")
        Me.imlst_Buttons.Images.SetKeyName(1, "applysetting1.png")
        Me.imlst_Buttons.Images.SetKeyName(2, "applysetting2_o.png")
        Me.imlst_Buttons.Images.SetKeyName(3, "reset1.png")
        Me.imlst_Buttons.Images.SetKeyName(4, "reset_o.png")
        Me.imlst_Buttons.Images.SetKeyName(5, "adt_btn1.png")
        Me.imlst_Buttons.Images.SetKeyName(6, "adt_btn_o.png")
        '
        'imlst_Unlock
        '
        Me.imlst_Unlock.ImageStream = CType(resources.GetObject("imlst_Unlock.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlst_Unlock.TransparentColor = System.Drawing.Color.Transparent
        Me.imlst_Unlock.Images.SetKeyName(0, "icon_lock.png")
        Me.imlst_Unlock.Images.SetKeyName(1, "icon_unlock.png")
        '
        'imlst_EEPROM
        '
        Me.imlst_EEPROM.ImageStream = CType(resources.GetObject("imlst_EEPROM.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlst_EEPROM.TransparentColor = System.Drawing.Color.Transparent
        Me.imlst_EEPROM.Images.SetKeyName(0, "icon_chip5.png")
        Me.imlst_EEPROM.Images.SetKeyName(1, "icon_chip_checked.png")
        Me.imlst_EEPROM.Images.SetKeyName(2, "program-eepromb.jpg")
        Me.imlst_EEPROM.Images.SetKeyName(3, "program-eeprombC.jpg")
        '
        'imlst_btn
        '
        Me.imlst_btn.ImageStream = CType(resources.GetObject("imlst_btn.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlst_btn.TransparentColor = System.Drawing.Color.Transparent
        Me.imlst_btn.Images.SetKeyName(0, "Untitled-6.png")
        Me.imlst_btn.Images.SetKeyName(1, "Untitled-6_1.png")
        Me.imlst_btn.Images.SetKeyName(2, "Untitled-7.png")
        Me.imlst_btn.Images.SetKeyName(3, "Untitled-7_1.png")
        '
        'imlst_PartLock
        '
        Me.imlst_PartLock.ImageStream = CType(resources.GetObject("imlst_PartLock.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlst_PartLock.TransparentColor = System.Drawing.Color.Transparent
        Me.imlst_PartLock.Images.SetKeyName(0, "icon_wplock.png")
        Me.imlst_PartLock.Images.SetKeyName(1, "icon_wp.png")
        '
        'frm_Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1022, 716)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DortaTor, Inc. - ADP1051"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmr_Resize As System.Windows.Forms.Timer
    Friend WithEvents imlst_Buttons As System.Windows.Forms.ImageList
    Friend WithEvents imlst_Unlock As System.Windows.Forms.ImageList
    Friend WithEvents imlst_EEPROM As System.Windows.Forms.ImageList
    Friend WithEvents imlst_btn As System.Windows.Forms.ImageList
    Friend WithEvents imlst_PartLock As System.Windows.Forms.ImageList
End Class
