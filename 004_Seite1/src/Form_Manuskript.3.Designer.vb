Partial Class Form_Manuskript
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsbtn_Align_Right As ToolStripButton
    Friend WithEvents tsbtn_Align_Block As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents tsbtn_NewPage As ToolStripButton
    Friend WithEvents tsbtn_MarkNotizen As ToolStripButton
    Friend WithEvents cm_Notiztext As ContextMenuStrip
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents tsm_Löschen As ToolStripMenuItem
    Friend WithEvents tsbtn_PrinterSetup As ToolStripButton
    Friend WithEvents tsbtn_Kopieren As ToolStripButton
    Friend WithEvents tsbtn_Einfügen As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbtn_AbsatzeinzugPlus As ToolStripButton
    Friend WithEvents tsbtn_AbsatzeinzugMinus As ToolStripButton
    Friend WithEvents tsbtn_Plus_Linespacing As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents tsbtn_Minus_Linespacing As ToolStripButton
    Friend WithEvents cmItem_CloseKapitel As NorvoZo.Drawing.MenuItem
    Friend WithEvents pic_NotizPanExpand As PictureBox
    Friend WithEvents pic_NotizPanCollaps As PictureBox
    Friend WithEvents tsm_Kopieren As ToolStripMenuItem
    Friend WithEvents tsm_AlleKapitel As ToolStripMenuItem
    Friend WithEvents pic_Expand_Charaktere As PictureBox
    Friend WithEvents pic_Expand_Orte As PictureBox
    Friend WithEvents pic_Expand_Objekte As PictureBox
    Friend WithEvents cm_NotizPanel As ContextMenuStrip
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents tsm_Prio_Sehrhoch As ToolStripMenuItem
    Friend WithEvents tsm_Prio_Hoch As ToolStripMenuItem
    Friend WithEvents tsm_Prio_Mittel As ToolStripMenuItem
    Friend WithEvents tsm_Prio_Niedrig As ToolStripMenuItem
    Friend WithEvents tsbtn_ZeichenfarbeBlack As ToolStripButton
    Friend WithEvents tsbtn_Delete_Karteimarkierungen As ToolStripButton
    Friend WithEvents tsbtn_Clear_Markierungen As ToolStripButton
    Friend WithEvents tsbtn_Zeichenfarbe As ToolStripSplitButton
    Friend WithEvents tsbtn_Hide_Textmarkierungen As ToolStripButton
    Friend WithEvents tsbtn_Hintergrundfarbe As ToolStripSplitButton
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents tsbtn_SpellCheckOn As ToolStripButton
End Class
