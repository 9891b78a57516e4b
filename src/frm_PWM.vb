' Declares the controls of the frm_PWM form as Friend WithEvents fields, plus three per-instance
' state fields, and holds no logic of its own. Because the fields are WithEvents, any method in
' any part of this partial class can attach to their events through a Handles clause, and
' assigning a different control to a field moves those handlers onto it. Friend access lets other
' code in the same assembly read or set these controls directly. Importing the File class lets its
' Shared methods be called unqualified within this file.
Imports System.IO.File
Imports System

Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Check boxes down to ckbx_DTRM share one naming scheme: a one-character prefix (C, B, 2, 1 or
    ''' D) followed by TRM, TRMN, TFM or TFMN. Each set is declared beside numbered labels and a
    ''' GroupBox field.
    ''' </summary>
    Friend WithEvents ckbx_CTFM As System.Windows.Forms.CheckBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents ckbx_CTRMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_CTRM As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ckbx_BTFMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_BTFM As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ckbx_BTRMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_BTRM As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents ckbx_2TFMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_2TFM As System.Windows.Forms.CheckBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ckbx_2TRMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_2TRM As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ckbx_1TFMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_1TFM As System.Windows.Forms.CheckBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ckbx_1TRMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_1TRM As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ckbx_DTFMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_DTFM As System.Windows.Forms.CheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ckbx_DTRMN As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_DTRM As System.Windows.Forms.CheckBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' In Windows Forms, radio buttons that share a parent container uncheck one another
    ''' automatically. If these two sit in the same group, reading either Checked value is enough to
    ''' know which one is selected.
    ''' </summary>
    Friend WithEvents rdbtn_RALDAREN As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtn_Device As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_ModH As System.Windows.Forms.ComboBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents ckbx_PulseSkip As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_Full_Bridge As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_Freq As System.Windows.Forms.ComboBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_deltaT As System.Windows.Forms.Label
    Friend WithEvents cmb_DeltaT2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_DeltaT1 As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    ''' <summary>
    ''' These check boxes use the prefix ckb_ rather than ckbx_. Each has a cmb_ combo box with the
    ''' same suffix further down, so ckb_A_TR pairs by name with cmb_A_TR.
    ''' </summary>
    Friend WithEvents ckb_D_TF As System.Windows.Forms.CheckBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents ckb_D_TR As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents ckb_C_TF As System.Windows.Forms.CheckBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents ckb_C_TR As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents ckb_B_TF As System.Windows.Forms.CheckBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents ckb_B_TR As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents ckb_A_TF As System.Windows.Forms.CheckBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents ckb_A_TR As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These are twelve combo boxes, a TR and a TF for each of S2, S1, D, C, B and A. The S1 and S2
    ''' pairs have no ckb_ check box with a matching name among these fields.
    ''' </summary>
    Friend WithEvents cmb_S2_TF As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_S2_TR As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_S1_TF As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_S1_TR As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_D_TF As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_D_TR As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_C_TF As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_C_TR As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_B_TF As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_B_TR As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_A_TF As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_A_TR As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents cmb_duty_cycle As System.Windows.Forms.ComboBox

    '********************************************************************************
    'global variables
    '********************************************************************************
    Dim Variable_Change As Boolean
    ''' <summary>
    ''' Dim at class level makes these Private to the form instance and visible to all its partial
    ''' parts, and they start as Nothing. The single As clause types all three as Image. An Image
    ''' holds GDI+ resources that are freed only by Dispose or finalization, so an image replaced
    ''' without disposal stays alive until it is collected.
    ''' </summary>
    Dim temp1, temp2, temp3 As Image
    ''' <summary>
    ''' Private per-instance flag that starts as False until code in the class assigns it.
    ''' </summary>
    Dim chk As Boolean
End Class
