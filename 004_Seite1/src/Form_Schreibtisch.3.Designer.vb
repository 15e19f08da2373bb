Partial Class Form_Schreibtisch
    Inherits System.Windows.Forms.Form

    Friend WithEvents ts_MainMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtn_Open_LastProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_Projekte As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents menubtn_Open_Project As NorvoZo.Drawing.MenuItem
    Friend WithEvents menubtn_Create_Project As NorvoZo.Drawing.MenuItem
    Friend WithEvents tsbtn_Systemeinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents menubtn_Copy_Project As NorvoZo.Drawing.MenuItem
    Friend WithEvents tsbtn_Maintenance As System.Windows.Forms.ToolStripButton
    Friend WithEvents menubtn_Close_Projekt As NorvoZo.Drawing.MenuItem
    Friend WithEvents bxx_Welt As System.Windows.Forms.Button
    Friend WithEvents pic_Welt As System.Windows.Forms.PictureBox
    Friend WithEvents tsbtn_Sammelbox As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_Zeitstrahl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_Mindmap As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_Pinnwand As System.Windows.Forms.ToolStripButton
    Friend WithEvents pan_Welt As System.Windows.Forms.Panel
    Friend WithEvents dgv_Welt As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t_Search_Welt As System.Windows.Forms.TextBox
    Friend WithEvents pan_Trenner2_Welt As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pan_Trenner1_Welt As System.Windows.Forms.Panel
    Friend WithEvents btn_Create_Welt As System.Windows.Forms.Button
    Friend WithEvents btn_SortAlpha_Welt As System.Windows.Forms.Button
    Friend WithEvents btn_SortNumber_Welt As System.Windows.Forms.Button
    Friend WithEvents pic_Search_Welt As System.Windows.Forms.PictureBox
    Friend WithEvents pan_Wiki As System.Windows.Forms.Panel
    Friend WithEvents dgv_Wiki As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t_Search_Wiki As System.Windows.Forms.TextBox
    Friend WithEvents pan_Trenner2_Wiki As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pan_Trenner1_Wiki As System.Windows.Forms.Panel
    Friend WithEvents btn_Create_Wiki As System.Windows.Forms.Button
    Friend WithEvents btn_SortAlpha_Wiki As System.Windows.Forms.Button
    Friend WithEvents btn_SortNumber_Wiki As System.Windows.Forms.Button
    Friend WithEvents pic_Search_Wiki As System.Windows.Forms.PictureBox
    Friend WithEvents tsbtn_Kalender As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtn_Notizen As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NeueNotizToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotizenEinausblendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleNotizenLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pic_Search_Charakter As System.Windows.Forms.PictureBox
    Friend WithEvents btx_Recherche As System.Windows.Forms.Button
    Friend WithEvents pic_Recherche As System.Windows.Forms.PictureBox

End Class
