Partial Class Form_Manuskript
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsbtn_SpellCheckOff As ToolStripButton
    Friend WithEvents tsbtn_Rechtschreiboptionen As ToolStripButton
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents cm_Datenbank As ContextMenuStrip
    Friend WithEvents cmItem_SearchAndOpen As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents cmItem_NeuePerson As ToolStripMenuItem
    Friend WithEvents cmItem_NeuerOrt As ToolStripMenuItem
    Friend WithEvents cmItem_NeuesObjekt As ToolStripMenuItem
    Friend WithEvents cmItem_NeuesEreignis As ToolStripMenuItem
    Friend WithEvents cmItem_NeueTextnotiz As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents cmItem_Ausschneiden As ToolStripMenuItem
    Friend WithEvents cmItem_Kopieren As ToolStripMenuItem
    Friend WithEvents cmItem_Paste2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As ToolStripSeparator
    Friend WithEvents cmItem_SuchenErsetzen As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents cmItem_SearchAndReplace As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents cmItem_Thesaurus As ToolStripMenuItem
    Friend WithEvents cm_NotizenPanel As ContextMenuStrip
    Friend WithEvents tsm_NeueNotiz As ToolStripMenuItem
    Friend WithEvents tsm_Delete_All As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents lbl_WoDinge As Label
    Friend WithEvents lbl_WoOrte As Label
    Friend WithEvents lbl_WoCharaktere As Label
    Friend WithEvents lbl_KapitelNotizen As Label
    Friend WithEvents cmItem_Save_Kapitel As ToolStripMenuItem
    Friend WithEvents tsbtn_SaveAsNewVersion As ToolStripMenuItem
    Friend WithEvents tsbtn_KapitelInfo As ToolStripMenuItem
    Friend WithEvents bty_Projektmanager As Button
    Friend WithEvents bty_Kapitelmanager As Button
    Friend WithEvents bty_Kalender As Button
    Friend WithEvents bty_Geomarker As Button
    Friend WithEvents bty_Pinnwand As Button
    Friend WithEvents bty_Wiki As Button
    Friend WithEvents bty_Mindmap As Button
    Friend WithEvents bty_Zeitstrahl As Button
    Friend WithEvents bty_Hilfe As Button
    Friend WithEvents bty_Schreibtisch As Button
    Friend WithEvents btn_Update_Listen As Button
    Friend WithEvents tsbtn_StrikeOut As ToolStripButton
End Class
