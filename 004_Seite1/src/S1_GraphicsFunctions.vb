' Lists installed font family names and paints a gradient-filled rounded rectangle onto a panel.
' Both font routines read the same system font collection: one returns a comma-joined string, the
' other fills a toolbar combo box. The drawing routine builds an outline of four edges and four
' corner arcs, fills it once, then disposes its objects.
Imports System.Drawing.Drawing2D

Module S1_GraphicsFunctions

    Function Get_InstalledFonts() As String
        Dim FontName As String
        ' Starts empty, so with no fonts the result is empty; every name gets a trailing comma,
        ' including the last.
        Get_InstalledFonts = ""
        Dim installedFonts As New System.Drawing.Text.InstalledFontCollection()
        Dim families() As FontFamily = installedFonts.Families

        For Each F As FontFamily In families
            FontName = F.Name
            Get_InstalledFonts = Get_InstalledFonts & FontName & ","
        Next

    End Function
    Sub Get_InstalledFonts(ByVal cbFonts As ToolStripComboBox)
        Dim installedFonts As New System.Drawing.Text.InstalledFontCollection()
        Dim families() As FontFamily
        Dim I As Integer = 0
        families = installedFonts.Families
        Dim N As Integer = families.Length
        ' Cleared first so repeated calls do not list names twice.
        cbFonts.Items.Clear()
        Do While I < N
            cbFonts.Items.Add(families(I).Name)
            I += 1
        Loop
    End Sub

    Public Sub RoundRec(ByVal Pan As Panel, ByVal Offset As Integer, ByVal Radius As Integer, ByVal ColAnf As Color, ByVal ColEnd As Color)

        Dim grafik As Graphics = Pan.CreateGraphics()
        Dim GP As New System.Drawing.Drawing2D.GraphicsPath
        Dim Punkt1, Punkt2, Punkt3, Punkt4, ZPunkt1, ZPunkt2 As Point
        ' Diameter, used as the bounding square of each corner arc.
        Dim Advanced As Integer = Radius * 2

        Punkt1.X = Offset : Punkt1.Y = Offset
        Punkt2.X = Offset : Punkt2.Y = Pan.Height - Offset
        Punkt3.X = Pan.Width - Offset : Punkt3.Y = Pan.Height - Offset
        Punkt4.X = Pan.Width - Offset : Punkt4.Y = Offset

        Dim GradientBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Punkt1, Punkt3, ColAnf, ColEnd)

        ' The outline runs counterclockwise, with each arc sweeping -90 degrees into the next
        ' edge; e.g. a 100x50 panel with Offset 5 and Radius 10 gives a left edge from y 15 to 35.
        ZPunkt1.X = Punkt1.X : ZPunkt1.Y = Punkt1.Y + Radius
        ZPunkt2.X = Punkt2.X : ZPunkt2.Y = Punkt2.Y - Radius
        GP.AddLine(ZPunkt1, ZPunkt2)
        GP.AddArc(Punkt2.X, Punkt2.Y - Advanced, Advanced, Advanced, 180, -90)

        ZPunkt1.X = Punkt2.X + Radius : ZPunkt1.Y = Punkt2.Y
        ZPunkt2.X = Punkt3.X - Radius : ZPunkt2.Y = Punkt3.Y
        GP.AddLine(ZPunkt1, ZPunkt2)
        GP.AddArc(Punkt3.X - Advanced, Punkt3.Y - Advanced, Advanced, Advanced, 90, -90)

        ZPunkt1.X = Punkt3.X : ZPunkt1.Y = Punkt3.Y - Radius
        ZPunkt2.X = Punkt4.X : ZPunkt2.Y = Punkt4.Y + Radius
        GP.AddLine(ZPunkt1, ZPunkt2)
        GP.AddArc(Punkt4.X - Advanced, Punkt4.Y, Advanced, Advanced, 0, -90)

        ZPunkt1.X = Punkt4.X - Radius : ZPunkt1.Y = Punkt4.Y
        ZPunkt2.X = Punkt1.X + Radius : ZPunkt2.Y = Punkt1.Y
        GP.AddLine(ZPunkt1, ZPunkt2)
        GP.AddArc(Punkt1.X, Punkt1.Y, Advanced, Advanced, 270, -90)

        grafik.FillPath(GradientBrush, GP)
        GradientBrush.Dispose()
        GP.Dispose()
        grafik.Dispose()

    End Sub

End Module
