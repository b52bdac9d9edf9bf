' Holds the state for a wizard-style user control: designer-created labels, a track bar, a check
' box, a timer and a rich text box, plus caption strings, step counters, flags, registry keys and
' bitmaps. The constructor runs InitializeComponent before anything else touches these widgets,
' and Dispose releases the component container before the base control.
Imports Microsoft.Win32
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uc_cfg_mod1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when no designer component needed a container, and it is
            ' released only on an explicit Dispose, when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base control is disposed even if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Lb_about As System.Windows.Forms.Label
    Friend WithEvents TrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Lab_switch5 As System.Windows.Forms.Label
    Friend WithEvents Lab_switch4 As System.Windows.Forms.Label
    Friend WithEvents Lab_switch3 As System.Windows.Forms.Label
    Friend WithEvents Lab_switch2 As System.Windows.Forms.Label
    Friend WithEvents Lab_switch1 As System.Windows.Forms.Label
    Friend WithEvents Ch_alpha As System.Windows.Forms.CheckBox
    Friend WithEvents Tm_2exec32 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.RichTextBox

    ''' <summary>
    ''' Created with the control, so it exists before any wizard step runs.
    ''' </summary>
    Public rest_pan As New uc_pnrestore
    Dim app_name As String = "Pristine(r) ALPHA CFG Wizard"
    Public sett_cboll As Boolean = False
    Dim wsite As String = "http://wizard-home.example/"
    Dim low As String = " Low "
    Dim medium As String = " Medium "
    Dim high As String = " High "
    Dim service_name As String
    Dim service_id As String
    Dim service_description1 As String
    Dim service_description2 As String
    ''' <summary>
    ''' Both start fixed, at 1 and 23, and are Public so code outside the control can read and
    ''' change them.
    ''' </summary>
    Public step_wiz As Integer = 1
    Public step_wiz_n As Integer = 23
    Dim def As String = "Disable"
    ''' <summary>
    ''' Brings in the user32 InvalidateRect function so the control can ask Windows to repaint a
    ''' window area.
    ''' </summary>
    Private Declare Function InvalidateRect Lib "user32" (ByVal hwnd As Long, ByVal lpRect As Long, ByVal bErase As Long) As Long
    Public lang As Integer = 0
    Dim en As String = "Enable"
    Public R1 As String
    Public R2 As String
    Public R3 As String
    Dim kstep As String = "Step "
    Dim toff As String = "Turn off "
    Dim cancelt As String = "Cancel"
    Dim nextt As String = "Next >"
    Dim finisht As String = "Finish "
    Dim secstring As String = "Checking Security ..."
    Dim empty_resttb As String = "Please enter the configuration code."
    Dim key_min_spac As Integer = 72
    Dim empty_resttb2 As String
    Dim empty_resttb3 As String
    Public finished_host1 As Boolean
    Public isonhost As Boolean = False
    Dim is_fin_restoring As Boolean = False
    Dim val As String
    Dim regKey1 As RegistryKey
    Dim regKey2 As RegistryKey
    Dim cnt As Integer = 0
    Dim finish_button As Boolean = True
    Dim homepaget As String
    Dim trackbar_residual As Integer = 3
    Dim oldimage1 As Bitmap
    Dim newimage1 As Bitmap
    Dim oldimage2 As Bitmap
    Dim newimage2 As Bitmap
    Public trkbar_alternative_int As Integer
    Dim fadebol As Boolean = False
    Dim wpctr As New pristinemdlctr.winprlib
    Dim wpctro As New pristinemdlctr.proc_diag
    Dim residual_mode As String = "Auto"
    Dim s As String
    Dim start_mode As String
    Dim grade As Integer = 1
    Dim percenthost1 As Integer
    Dim stage_span As Integer
    Dim progress_step As Integer = 1
    Dim activated2 As Boolean = True
    ''' <summary>
    ''' The ! suffix makes each literal a Single, so both opacities start at zero.
    ''' </summary>
    Dim _fadeOpacity2 As Single = 0.0!
    Dim _fadeOpacity3 As Single = 0.0!

    ''' <summary>
    ''' With no As clause, this field is typed as Object.
    ''' </summary>
    Dim imagestatus

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
