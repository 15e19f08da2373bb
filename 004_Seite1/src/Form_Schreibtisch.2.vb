#Region " Imports "

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Security.AccessControl
Imports System.Security
Imports TXSpell
Imports NorvoZo
Imports TXDrawing.Windows.Forms

#End Region

Partial Public Class Form_Schreibtisch

#Region " Declarations, etc... "
    Inherits System.Windows.Forms.Form

    Dim LastWState As FormWindowState = FormWindowState.Normal
    Public Startphase As Boolean = True
    Public PRJ_Active As Boolean = False

    Dim Zoom_Kartei As Boolean = False              ' True -> ist als einziges Brett im Zoom
    Dim ManBtn_DX As Integer = 0
    Dim ManBtn_DY As Integer = 0

#End Region

#Region " "

    Dim AKtNotiz_ID As Long = 0

    Dim StrgActive As Boolean = False


#End Region

#Region " Brettoptions "
    Dim Sort_Character As Byte = 0 ' 0 = Rechtsklick; 1 = Rechtsklick umgekehrt; 2 = Alphabetisch; 3 = Alphabetisch umgekehrt
    Dim Sort_Orte As Byte = 0
    Dim Sort_Objekte As Byte = 0
    Dim Sort_Recherche As Byte = 0
    Dim Sort_Welt As Byte = 0
    Dim Sort_Wiki As Byte = 0

#End Region

    Dim Radius As Integer = 12

    Dim HelpPage As Integer = 16

    Dim NotizenAngezeigt As Boolean = True
    Public HintergrundbildPfad As String = ""
    ''' <summary>
    ''' Field initializers run before InitializeComponent, so this form and text box exist for every
    ''' instance, even before the window is shown.
    ''' </summary>
    Dim NotizForm As New Form
    Dim NotizText As New TextBox
    Dim MMDragActive As Boolean = False

    Dim Zoom_Notiz As Boolean = False
    Dim Drag_Notiz As Boolean = False
    Dim Notiz_DX As Integer = 0
    Dim Notiz_DY As Integer = 0

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call; when called from a
            ' finalizer (disposing False) they may already have been collected.
            If disposing Then
                ' The container can be Nothing, so it is checked before disposing.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' In Finally, so the base form still releases its handle and controls even if
            ' disposing a component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

End Class
