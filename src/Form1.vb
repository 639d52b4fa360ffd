' Holds the state of a Windows Forms window whose other partial-class parts are not in this file.
' The constructor builds the controls, and Dispose releases the component container before handing
' off to the base form. The fields keep parallel fixed-length arrays for a primary data set, a
' second "Overlay" set and high/low envelope sets. Alongside them sit file names, flags and scale
' settings. An enum names the views chosen by the view buttons, and a Win32 import reads values
' from INI-style profile files.
Imports System.IO
Imports System.IO.Stream
Imports System.IO.File
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1

    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run first so that the control fields below exist before any other
    ''' code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only on an explicit Dispose call, not during
        ' finalization, when managed objects may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the form's own handle and child controls are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to each control as soon as the field is
    ''' assigned.
    ''' </summary>
    Friend WithEvents cmdLF As System.Windows.Forms.Button
    Friend WithEvents cmdRR As System.Windows.Forms.Button
    Friend WithEvents cmdLR As System.Windows.Forms.Button
    Friend WithEvents cmdTotal As System.Windows.Forms.Button
    Friend WithEvents pbxSignature As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenOverlaySig As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SignatureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OverlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HideToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutSignatureViewerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

#End Region

    ''' <summary>
    ''' A bound of 284 gives 285 elements, indices 0 to 284, in every per-point array here. All of
    ''' them are meant to be indexed in step.
    ''' </summary>
    Private iOuterTotalTonnage(284) As Decimal
    Private iOuterTotalTonnageDetail(284) As Decimal
    Private iOuterLRTonnage(284) As Decimal
    Private iOuterRRTonnage(284) As Decimal
    Private iOuterLFTonnage(284) As Decimal
    Private iOuterRFTonnage(284) As Decimal
    ''' <summary>
    ''' These mirror the six arrays above for the overlay data set, so each primary view has an
    ''' overlay counterpart.
    ''' </summary>
    Private iOuterOverlayTotalTonnage(284) As Decimal
    Private iOuterOverlayTotalTonnageDetail(284) As Decimal
    Private iOuterOverlayLRTonnage(284) As Decimal
    Private iOuterOverlayRRTonnage(284) As Decimal
    Private iOuterOverlayLFTonnage(284) As Decimal
    Private iOuterOverlayRFTonnage(284) As Decimal
    Private iCCM_Total(284) As Integer
    Private iCCM(284) As Integer
    Private iDistance(284) As Integer
    Private Degree As Integer
    Private returnSignature() As Byte
    Private FileInfo As System.IO.FileInfo
    ''' <summary>
    ''' The envelope arrays are Integer rather than Decimal, so any fractional value stored in them
    ''' is rounded.
    ''' </summary>
    Private iOuterHighEnvTotalTonnage(284) As Integer
    Private iOuterHighEnvLRTonnage(284) As Integer
    Private iOuterHighEnvRRTonnage(284) As Integer
    Private iOuterHighEnvLFTonnage(284) As Integer
    Private iOuterHighEnvRFTonnage(284) As Integer
    Private iOuterLowEnvTotalTonnage(284) As Integer
    Private iOuterLowEnvLRTonnage(284) As Integer
    Private iOuterLowEnvRRTonnage(284) As Integer
    Private iOuterLowEnvLFTonnage(284) As Integer
    Private iOuterLowEnvRFTonnage(284) As Integer
    Private bEnvelope As Boolean
    Private bOverlay As Boolean
    Private FileName As String
    Private OverlayFileName As String
    Private SaveFileName As String
    ''' <summary>
    ''' Capacity and Overlay_Capacity hold two elements each. FileCapacity and FileCapacity_Overlay
    ''' hold nine each.
    ''' </summary>
    Private Capacity(1) As Integer
    Private Overlay_Capacity(1) As Integer
    Private FileCapacity(8) As Integer
    Private FileCapacity_Overlay(8) As Integer
    Private Color_Print As Boolean
    Private Click_On_PBX As Boolean
    Private Slimware_Signature As Boolean
    Private Talsaro_Signature_Overlay As Boolean
    Private Scale_Factor As Short
    Private Scale_Factor_Overlay As Short
    Private Decimal_Place As Integer
    Private Decimal_Place_Overlay As Integer

    ''' <summary>
    ''' The views that pbxSignature.Tag selects; the numbers are the ones the view buttons set.
    ''' </summary>
    Private Enum eSENSING_ELEMENTS_GROUP
        ''' <summary>
        ''' No member is 0, so an Integer or enum variable left at its default matches none of these
        ''' views.
        ''' </summary>
        SE_ALL = 1
        SE_TOTAL = 2
        SE_LR = 3
        SE_RR = 4
        SE_LF = 5
        SE_RF = 6
    End Enum

    ''' <summary>
    ''' The caller passes a string already sized to nSize characters as the buffer. The return value
    ''' is the number of characters written, so the result is that many leading characters of the
    ''' buffer.
    ''' </summary>
    Public Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

End Class
