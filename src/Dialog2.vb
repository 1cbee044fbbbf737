' Declares a dialog form's buttons, progress bar, state flags, message templates, game collection
' and image counters, and ties its lifetime to the designer's component container.
Option Explicit On
Option Strict On
Option Infer Off

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a control to them attaches any handlers
    ''' declared with Handles clauses for that control.
    ''' </summary>
    Friend WithEvents ButtonDeleteSelected As System.Windows.Forms.Button
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
    Friend WithEvents Prog As System.Windows.Forms.ProgressBar

    Public fallback_2d As Boolean = False
    Public fallingback_2d As Boolean = False
    ''' <summary>
    ''' Entries with {n} placeholders are composite format templates, and entries are picked by
    ''' array index, so reordering them changes which message each index yields.
    ''' </summary>
    Private strings() As String = New String() {"Game Titles: ({0})", "ID", "There was an error: ", "Choose a folder with games", "No new covers found", "Results: ", "Choose the folder for {0} images", "{0} ({1}) {3} image found at {2}", "{0} Missing", "Loading gamelist/titles.txt", "Configurable USB Loader Configurator Covers Wizard", "Choose the *base* folder", "Selected path {0} for {1} images does not exist.  Create it?", "Selected *base* path {0} does not exist.  Create it?", "Delete the {0} image for {1} ({2})?", "No images to delete", "Deleted {0}", "Images for these IDs will be deleted:"}
    Public loaded As Boolean = False
    ''' <summary>
    ''' A VB Collection is 1-based, unlike the 0-based strings array.
    ''' </summary>
    Public game_list As New Microsoft.VisualBasic.Collection
    Private count_total As Integer = 0, count_2D As Integer = 0, count_3D As Integer = 0, count_Disc As Integer = 0, count_Full As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
