Imports System.Drawing.Printing

Partial Public Class Form_Manuskript
    Inherits System.Windows.Forms.Form

    Public FormActive As Boolean = False
    Public SkipHandler As Boolean = False
    Public FormFaktor As Double = 1


    Public MarkedCharaktere As String = ""
    Public MarkedOrte As String = ""
    Public MarkedObjekte As String = ""

    Public KapInfoIsShown As Boolean = False

    Private ActKapitel As Long = 0
    Private AKtNotiz_ID As Long = 0


    Private SelectedWord As String = ""
    Private SelStart As Integer = 0
    Private SelLength As Integer = 0

    Private HeaderActive As Boolean = False

    ''' <summary>
    ''' Each window owns its own print objects, so printer choices do not carry over between
    ''' windows.
    ''' </summary>
    Dim PrintDocument As New PrintDocument
    Dim PSD As New PrintDialog
    Dim PS As New PrinterSettings


    Dim Zoom_Notiz As Boolean = False
    Dim Drag_Notiz As Boolean = False
    Dim Notiz_DX As Integer = 0
    Dim Notiz_DY As Integer = 0

    ' Die Titelleiste hat eine Höhe von 30
    Dim FormTitleHeight As Integer = 30

    'Der Form-Rand hat eine Breite von 8 Pixel => 4 pixel links und 4 pixel rechts
    Dim FormBorderWidth As Integer = 8

    'Wird vom Windows Form-Designer benötigt.

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is still disposed even if disposing the components
        ' throws.
        Try
            ' components stays Nothing when the designer created none, and it is only disposed on
            ' an explicit Dispose, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
