<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PWM50
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first. Until it returns, every control field below is Nothing,
    ''' so nothing may touch those fields earlier in the constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base class still release the window handle and child controls
        ' when disposing the component container throws.
        Try
            ' disposing is False when this runs from the finalizer, where other managed objects
            ' may already be finalized, so the container is touched only on an explicit Dispose.
            ' components stays Nothing when the form holds no non-control components, hence the
            ' check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call disposes the child controls, including the Flash hosts, through the
            ' Controls collection, which components does not hold.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ckb_S1_TR As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_B_TF As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_B_TR As System.Windows.Forms.ComboBox
    Friend WithEvents ckb_B_TF As System.Windows.Forms.CheckBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents ckb_B_TR As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_A_TF As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_A_TR As System.Windows.Forms.ComboBox
    Friend WithEvents ckb_A_TF As System.Windows.Forms.CheckBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents ckb_A_TR As System.Windows.Forms.CheckBox

    '*****Used for graying Apply*****
    ''' <summary>
    ''' Reads False from construction until first assigned.
    ''' </summary>
    Private Variable_Change As Boolean
    '*****Used for button animations*****
    ''' <summary>
    ''' These three Image fields start as Nothing and stay so until assigned. Any code that draws or
    ''' reads them must expect Nothing.
    ''' </summary>
    Private temp1 As System.Drawing.Image
    Private temp2 As System.Drawing.Image
    Private temp3 As System.Drawing.Image
    ''' <summary>
    ''' Reads False from construction until first assigned.
    ''' </summary>
    Private chk As Boolean

End Class
