' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' The ruler and the status bar that a text control is connected to.
Namespace NorvoZo

    ''' <summary>A ruler showing the page width of its text control in centimetres, with the margins shaded.</summary>
    Public Class RulerBar
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.WhiteSmoke
            Height = 25
        End Sub

        Public Property Alignment As RulerBarAlignment
        Public Property ScaleUnit As RulerBarScaleUnit = RulerBarScaleUnit.Centimeters
        Public Property EnablePageMargins As Boolean = True
        Friend Editor As TextControl

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim vertical = (Alignment = RulerBarAlignment.VerticalLeftOrTop AndAlso Height > Width)
            Dim pxPerCm = g.DpiX / 2.54F
            Dim pageCm As Double = 21
            Dim leftCm As Double = 2, rightCm As Double = 2
            If Editor IsNot Nothing Then
                pageCm = Editor.UnitToPoints(If(vertical, Editor.PageSize.Height, Editor.PageSize.Width)) / 72.0 * 2.54
                leftCm = Editor.UnitToPoints(If(vertical, Editor.PageMargins.Top, Editor.PageMargins.Left)) / 72.0 * 2.54
                rightCm = Editor.UnitToPoints(If(vertical, Editor.PageMargins.Bottom, Editor.PageMargins.Right)) / 72.0 * 2.54
            End If
            Dim len = CSng(Math.Min(pageCm * pxPerCm, If(vertical, Height, Width)))
            Using shade As New SolidBrush(Color.Gainsboro), pen As New Pen(Color.DimGray), f As New Font("Arial", 6.5F)
                If EnablePageMargins Then
                    If vertical Then
                        g.FillRectangle(shade, 0, 0, Width, CSng(leftCm * pxPerCm))
                    Else
                        g.FillRectangle(shade, 0, 0, CSng(leftCm * pxPerCm), Height)
                        g.FillRectangle(shade, CSng((pageCm - rightCm) * pxPerCm), 0, CSng(rightCm * pxPerCm), Height)
                    End If
                End If
                For i = 0 To CInt(pageCm * 4)
                    Dim p = CSng(i * pxPerCm / 4)
                    If p > len Then Exit For
                    Dim tick = If(i Mod 4 = 0, 8, If(i Mod 2 = 0, 5, 3))
                    If vertical Then
                        g.DrawLine(pen, Width - tick, p, Width, p)
                    Else
                        g.DrawLine(pen, p, Height - tick, p, Height)
                        If i Mod 4 = 0 AndAlso i > 0 Then g.DrawString((i \ 4).ToString, f, Brushes.DimGray, p - 4, 1)
                    End If
                Next
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' A status bar for a text control: line, column (position), page and page count, zoom, as far
    ''' as they are switched on, with the label texts set. Other controls can be added to it.
    ''' </summary>
    Public Class StatusBar
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = SystemColors.Control
            Height = 24
        End Sub

        Public Property LineText As String = "Line "
        Public Property ColumnText As String = "Column "
        Public Property PageText As String = "Page "
        Public Property PageCounterText As String = " of "
        Public Property ShowLine As Boolean = True
        Public Property ShowColumn As Boolean = True
        Public Property ShowPage As Boolean = True
        Public Property ShowPageCounter As Boolean = True
        Public Property ShowKeyStates As Boolean
        Public Property ShowLanguage As Boolean
        Public Property ShowSection As Boolean
        Public Property ShowSectionCounter As Boolean
        Public Property ShowZoom As Boolean
        Public Property ShowZoomTrackBar As Boolean
        Friend Editor As TextControl
        Private cachedVersion As Integer = -1
        Private cachedPos As Integer = -1
        Private cachedPage As Integer = 1
        Private cachedPages As Integer = 1
        Private lastLayout As Date = Date.MinValue
        Private WithEvents pageTimer As New Timer With {.Interval = 600}

        Private Sub pageTimer_Tick(sender As Object, e As EventArgs) Handles pageTimer.Tick
            pageTimer.Stop()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Editor Is Nothing Then Return
            Dim parts As New List(Of String)
            Try
                Dim pos = Editor.Selection.Start
                Dim line = Editor.Model.ParaIndexAt(pos) + 1
                Dim col = pos - Editor.Model.ParaStarts()(line - 1) + 1
                If ShowLine Then parts.Add(LineText & line)
                If ShowColumn Then parts.Add(ColumnText & col)
                If ShowPage Then
                    ' the page layout is redone at most twice a second while the text changes
                    If cachedVersion <> Editor.Version OrElse cachedPos <> pos Then
                        If (Date.Now - lastLayout).TotalMilliseconds > 500 Then
                            cachedPage = Editor.InputPosition.Page
                            cachedPages = Editor.Pages
                            cachedVersion = Editor.Version
                            cachedPos = pos
                            lastLayout = Date.Now
                        Else
                            pageTimer.Start()
                        End If
                    End If
                    parts.Add(PageText & cachedPage & If(ShowPageCounter, PageCounterText & cachedPages, ""))
                End If
                If ShowZoom Then parts.Add(Editor.ZoomFactor & " %")
                If ShowKeyStates Then parts.Add(If(Editor.InsertionMode = InsertionMode.Overwrite, "ÜB", "EINFG"))
            Catch ex As Exception
            End Try
            TextRenderer.DrawText(e.Graphics, String.Join("   ", parts), Font, New Point(4, (Height - Font.Height) \ 2), ForeColor)
        End Sub
    End Class

End Namespace
