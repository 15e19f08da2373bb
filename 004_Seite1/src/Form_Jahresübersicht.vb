' Designer-managed partial form class holding WithEvents controls, a timer and public zoom,
' calendar and year fields that other code reads or sets directly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_Hilfe As Label
    Friend WithEvents pic_ScrollRight As PictureBox
    Friend WithEvents pic_ScrollLeft As PictureBox
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' WithEvents allows Handles clauses elsewhere in this partial class to react to this timer's
    ''' Tick event.
    ''' </summary>
    Friend WithEvents tim_MarkEvents As System.Windows.Forms.Timer

    Public ZoomSteps As Integer
    Public ZoomBorder As Single
    Public KalenderID As Long
    Public AnzeigeJahr As Integer

End Class
