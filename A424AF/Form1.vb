' Declares the main window's controls and manages how the window is created and torn down. The
' constructor builds the controls and then forces the window handle to exist before the form is
' shown. Dispose releases the component container before handing off to the base form. The Label,
' CheckBox, RadioButton, NumericUpDown, Panel, toolbar button and file dialog fields hold the
' controls that InitializeComponent sets up, and a Win32 import lets the form pause repainting of
' a window.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports Device.BaseTypes
Imports Device.Options
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing a window handle stops Windows from redrawing that window, and passing IntPtr.Zero
    ''' lifts the lock. Only one window can be locked at a time, so each lock call must be paired
    ''' with an unlock.
    ''' </summary>
    Public Declare Function LockWindowUpdate Lib "user32" (ByVal hwndLock As IntPtr) As Boolean
    Private rw As RWini.clRWini

    ''' <summary>
    ''' InitializeComponent runs before CreateHandle so that the handle is made for a form whose
    ''' controls are already set up.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' Under Mono, Load runs inside the window's first CreateHandle, before the window knows its
        ' thread, so the device worker that Load starts would run its Invoke calls on itself. The
        ' handle is made here, before Show, so that they reach this thread.
        CreateHandle()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form release its handle and resources even if disposing
        ' the container throws.
        Try
            ' disposing is False when this is reached from the finalizer, where other managed
            ' objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class bind to these controls' events with Handles clauses.
    ''' The binding follows the field if a new control is assigned to it.
    ''' </summary>
    Friend WithEvents C_sensor3 As System.Windows.Forms.Label
    Friend WithEvents C_sensor2 As System.Windows.Forms.Label
    Friend WithEvents C_sensor1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents S4_name As System.Windows.Forms.Label
    Friend WithEvents S3_name As System.Windows.Forms.Label
    Friend WithEvents S2_name As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents C_all_sensorrs As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents OutA As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblOutCH As System.Windows.Forms.Label
    Friend WithEvents lblOutH As System.Windows.Forms.Label
    Friend WithEvents OutCH As System.Windows.Forms.Label
    Friend WithEvents OutH As System.Windows.Forms.Label
    Friend WithEvents CH_ThreadOnOff As System.Windows.Forms.CheckBox
    Friend WithEvents Nud_adress As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnStream As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents RB_Torviria_MD As System.Windows.Forms.RadioButton
    Friend WithEvents btnDefault As System.Windows.Forms.ToolStripButton
    Friend WithEvents chPullUpR As System.Windows.Forms.CheckBox
    Friend WithEvents rbIN_F As System.Windows.Forms.RadioButton
    Friend WithEvents rbIN_A As System.Windows.Forms.RadioButton
    Friend WithEvents rbOUT_F As System.Windows.Forms.RadioButton
    Friend WithEvents rbOUT_A As System.Windows.Forms.RadioButton
    Friend WithEvents rb10V As System.Windows.Forms.RadioButton
    Friend WithEvents rb5V As System.Windows.Forms.RadioButton
    Friend WithEvents pnlInF As System.Windows.Forms.Panel
    Friend WithEvents pnl5_10V As System.Windows.Forms.Panel
    Friend WithEvents pnlOutF As System.Windows.Forms.Panel
    Friend WithEvents pnlInRegim As System.Windows.Forms.Panel
    Friend WithEvents pnlOutRegim As System.Windows.Forms.Panel
    Friend WithEvents chPulUpR_Input As System.Windows.Forms.CheckBox

End Class
