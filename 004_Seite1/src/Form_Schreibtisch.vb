' Part of a designer-marked form class that declares its controls, fields for a current text box,
' panel and position, and one scroll panel message filter field per list.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Schreibtisch
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the partial class handle these controls' events through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents rb_7Tage As RadioButton
    Friend WithEvents pic_Gratulation As PictureBox
    Friend WithEvents BGTimer As Timer

    'hier alle variablen und konstanten 

    Private LastPos As Point
    ''' <summary>
    ''' Public, unlike the neighbouring fields, so code outside this form can reach it.
    ''' </summary>
    Public AktTB As TextBox
    Private AktMM As Panel

    Private AktTBNotiz As TextBox

    'Listen aufzeichnen...
    Private DGV_Charaktere_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter
    Private DGV_Orte_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter
    Private DGV_Objekte_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter
    Private DGV_Recherche_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter
    Private DGV_Welt_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter
    Private DGV_Wiki_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter

End Class ' Endeklammer von Form_Schreibtisch
