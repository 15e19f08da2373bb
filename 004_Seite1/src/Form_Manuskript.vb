' Declares part of the Form_Manuskript window class: toolbar buttons and combo boxes for font,
' size and style, a font dialog, a function panel, and public and private fields for an editor, a
' text box, a word-count label and three scroll-panel message filters that other parts of this
' partial class can use.
Imports System.ComponentModel
Imports System.IO.Compression
Imports NorvoZo
Imports ComponentPro.IO
Imports ComponentPro.FileSystem
Imports Seite_1.BRINENEX_Tools.Forms
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Manuskript
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are WithEvents, any handler with a matching Handles clause is
    ''' attached whenever the field is assigned and detached when it is replaced.
    ''' </summary>
    Friend WithEvents tsbtn_Kursiv As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_Fett As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_Underline As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsm_NotizEinfügen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bty_PlotDesigner As System.Windows.Forms.Button
    Friend WithEvents tsbtn_Wortwiederholung As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_WWEinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_Füllwörter As System.Windows.Forms.ToolStripButton
    Friend WithEvents pan_Funktionen As System.Windows.Forms.Panel
    Friend WithEvents tscb_Font As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FontSelector As System.Windows.Forms.FontDialog
    Friend WithEvents tscb_FontSize As System.Windows.Forms.ToolStripComboBox

    Public ManEd As NorvoZo.TextControl
    Public AktTB As System.Windows.Forms.TextBox
    Public WordCounter As System.Windows.Forms.Label
    ''' <summary>
    ''' As a Byte, this value can only hold 0 to 255.
    ''' </summary>
    Public MarkedObjType As Byte
    ''' <summary>
    ''' A Point is a value type, so this starts at (0, 0) rather than Nothing.
    ''' </summary>
    Private LastPos As System.Drawing.Point
    ''' <summary>
    ''' These three filters stay Nothing until assigned, so any code that uses them must set them
    ''' first.
    ''' </summary>
    Private DGV_Charaktere_Filter As ScrollPanelMessageFilter
    Private DGV_Orte_Filter As ScrollPanelMessageFilter
    Private DGV_Objekte_Filter As ScrollPanelMessageFilter

End Class
