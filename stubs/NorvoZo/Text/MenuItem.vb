' Stand-in for the outside library NorvoZo, which can't be had here.
' NorvoZo.Drawing.MenuItem: the program uses it like a ToolStripMenuItem (designer items, Click).
Namespace NorvoZo.Drawing

    ''' <summary>A menu item (used by the program like a ToolStripMenuItem).</summary>
    Public Class MenuItem
        Inherits ToolStripMenuItem
    End Class

End Namespace
