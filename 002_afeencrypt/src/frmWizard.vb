' Declares the state a Krypton-styled wizard form keeps between steps: a background worker,
' compression byte and file counters, secure-deletion counters and error tallies, cancellation and
' in-progress flags, plus a kernel32 import for expanding paths. Disposal releases the designer
' components before handing off to the base form.
Option Explicit On

Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWizard
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents _pbGradient As System.Windows.Forms.PictureBox

#Region " Windows API Calls "
    ''' <summary>
    ''' Fills the StringBuilder with the long form of path, up to longPathLength characters; returns
    ''' the length written, the needed size when the buffer is too small, or zero on failure.
    ''' </summary>
    Declare Auto Function GetLongPathName Lib "kernel32.dll" (<MarshalAs(UnmanagedType.LPTStr)> ByVal path As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal longPath As System.Text.StringBuilder, ByVal longPathLength As Integer) As Integer
#End Region

    Private _clsVersion As clsVersion
    Private _FullVersion As Boolean

    Dim MaxUses As Integer = 30
    Dim PageCount As Integer
    Dim InProcess As Boolean = False
    Public ZipArchive As Boolean = False
    Private BGWorker As ComponentModel.BackgroundWorker
    Private ProcessCanceled As Boolean
    Private TotalBytesAfterCompress As Long
    Private TotalBytesBeforeCompress As Long
    Private NumberOfFilesCompleted As Integer
    Private progressMaximumFactor As Integer
    Private EntriesToZip As Integer
    Private EmailArchive As Boolean = False

    Private TotalProgressBarMax As Integer

    'SecureDeletion Variables
    Private _clsSecureDeletion As clsSecureDeletion
    Private DeletionEntries As Integer = 0
    Private NumberOfErrors As Long

    Private ShredProcessCurrent = False
    Private ExMessage As String

    Private CurrentProcess As Boolean

    Private Loading As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose call, not on the
            ' finalizer path where disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
