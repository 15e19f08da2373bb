''' <summary>
''' Applies the program's look to its forms. Hint labels follow Lernmodus, internal ID fields follow
''' AdminMode, the dashboard form Form_Schreibtisch gets its five-column layout and its background,
''' and every form is recoloured control by control. Set_ProjektDataFunctions computes all dashboard
''' positions from a few pixel constants and uses the module flag IsSetProjectDataActive to block
''' nested runs. Set_DefaultBackground picks a background picture or a stored colour and hands
''' colours to the Set_BGColor overloads, which also choose the logo image.
''' ChangeColorsAndFontsInForm is the shared painter: it dispatches on the first two letters of each
''' control name, reads the control's Tag as a colour class and recurses into group boxes.
''' </summary>
Module S1_Customization
	''' <summary>
	''' Set True while Set_ProjektDataFunctions is laying out the dashboard and cleared at its end;
	''' a call that arrives while it is True returns without doing anything.
	''' </summary>
	Private IsSetProjectDataActive As Boolean = False

	''' <summary>
	''' Shows or hides the hint labels according to Lernmodus. Labels on Form_Manuskript and
	''' Form_Ereignis are switched only while those forms are visible.
	''' </summary>
	Public Sub ShowTippsInForms()
		If Form_Manuskript.Visible Then
			Form_Manuskript.lbl_WoCharaktere.Visible = Lernmodus
			Form_Manuskript.lbl_WoOrte.Visible = Lernmodus
			Form_Manuskript.lbl_WoDinge.Visible = Lernmodus
			Form_Manuskript.lbl_KapitelNotizen.Visible = Lernmodus
		End If
		If Form_Ereignis.Visible Then
			Form_Ereignis.lbl_LoopHinweise.Visible = Lernmodus
		End If
		' From here on the labels are set whether or not their forms are showing, so the
		' chapter-notes label follows Lernmodus even when Form_Manuskript is hidden.
		Form_Manuskript.lbl_KapitelNotizen.Visible = Lernmodus
		Form_Terminkalender.lbl_LeeresFeld.Visible = Lernmodus
		Form_Export.lbl_Exporthinweise.Visible = Lernmodus
	End Sub

	''' <summary>
	''' Shows internal key and reference fields only in AdminMode. The same flag also governs the
	''' graphics-list button on Form_System, the moon-phase field and the first column of the
	''' project list.
	''' </summary>
	Public Sub Set_ID_Visibility()
		Form_Schreibtisch.t_PRJ_ID.Visible = AdminMode
		Form_Schreibtisch.t_CAL_ID.Visible = AdminMode

		Form_Charaktere.t_CH_ID.Visible = AdminMode
		Form_Charaktere.t_ArrIdx.Visible = AdminMode
		Form_Charaktere.t_AN_ID.Visible = AdminMode

		Form_Album.t_ObjTyp.Visible = AdminMode
		Form_Album.t_ObjRef.Visible = AdminMode

		Form_Beziehung.t_Bez_ID.Visible = AdminMode
		Form_Beziehung.t_ToRef.Visible = AdminMode
		Form_Beziehung.t_FromTyp.Visible = AdminMode
		Form_Beziehung.t_FromRef.Visible = AdminMode
		Form_Beziehung.t_GegenBez_ID.Visible = AdminMode

		Form_Ereignis.t_CAL_ID.Visible = AdminMode
		Form_Ereignis.t_ER_ID.Visible = AdminMode
		Form_Ereignis.t_ERLoop_ID.Visible = AdminMode
		Form_Ereignis.t_Ort_ID.Visible = AdminMode

		Form_Jahresübersicht.t_CAL_ID.Visible = AdminMode

		Form_Kalender.t_CAL_ID.Visible = AdminMode

		Form_Kapitel.t_KAP_ID.Visible = AdminMode
		Form_Kapitel.t_PRJ_Ref.Visible = AdminMode

		Form_Kapitelmanager.t_PRJ_ID.Visible = AdminMode

		Form_Notiz.t_StartPos.Visible = AdminMode

		Form_Objekte.t_OB_ID.Visible = AdminMode
		Form_Objekte.t_ArrIdx.Visible = AdminMode
		Form_Objekte.t_AN_ID.Visible = AdminMode

		Form_Orte.t_LOC_ID.Visible = AdminMode
		Form_Orte.t_ArrIdx.Visible = AdminMode
		Form_Orte.t_AN_ID.Visible = AdminMode

		Form_Projekt.t_PRJ_ID.Visible = AdminMode
		Form_Projekt.t_PBreite.Visible = AdminMode
		Form_Projekt.t_PLaenge.Visible = AdminMode
		Form_Projekt.t_PaperColor.Visible = AdminMode

		' Here a grid column is hidden instead of a text box, so whatever column sits at index 0
		' of the project list is the one shown only in AdminMode.
		Form_Projektauswahl.dgv_Projektliste.Columns(0).Visible = AdminMode

		Form_Recherche.t_RE_ID.Visible = AdminMode
		Form_Recherche.t_ArrIdx.Visible = AdminMode

		Form_System.btn_ShowGraphicsList.Visible = AdminMode

		Form_Terminkalender.t_Mondphase.Visible = AdminMode
		Form_Terminkalender.t_TAG_ID.Visible = AdminMode


	End Sub

	''' <summary> Setzt die Style-Elemente im Dashboard (Schreibtisch) abhängig vom Wert des Parameters </summary>
	''' <param name="PRJ_Active">Flag, ob in der aktuellen Sitzung ein Projekt geladen ist</param>
	Public Sub Set_ProjektDataFunctions(ByVal PRJ_Active As Boolean)

		' The rectangle is the moving anchor of one dashboard column: X steps right once per
		' column, while Y and the size stay fixed.
		Dim DockingPointMainTextbox As Rectangle
		Dim LeftCorner As Integer = 0				' Abstand von Top Left Corner
		Dim TopCorner As Integer = 135				' Abstand von Top Left Corner
		Dim IconsDistHori As Integer = 30 			' Horizontaler Abstand Panels
		Dim IconsDistVert As Integer = 8 			' Vertikaler Abstand Panels
		Dim LinePen As New Pen(Color.DarkGray, 2)	' Definition der Stiftfarbe und -breite der Trennstriche-Bitmap
		LinePen.Dispose()

		Dim IconOverlapp As Integer = 72        ' Breite der Schaltfläche immer in Bezug auf das Icon fixieren; größer als Icon
		Dim Iconsize As Integer = 72		' Größe des Icons / Bildes
		Dim IconLeftOverlapp As Integer = IconOverlapp \ 2				' horizontale Verschiebung des Icons, je nach Überlappungsseite
		' Half the current form width. Together with LeftCorner below it centres the row of five
		' columns, so the layout depends on the form's size at the moment of the call.
		Dim XDashbAdjust As Integer = Form_Schreibtisch.Width \ 2    ' Horizontale Verschiebung zum Bildschirmzentrum
		Dim ButtonVisible As Boolean = True
		Dim PanelInnerMargin As Integer = 8     'ListBox rechts und links vom Buttonbreitenmaß absetzen
		Dim PanelExtension As Integer = 50      ' Verbreiterung der Gruppe zu beiden Seiten des Buttonmaßes

		' With the values above, ButtonWidth is 72 + 2·50 = 172. ButtonLeftOverlapp is 172\2 − 36
		' = 50, which centres the 72-pixel icon over the button. PanelWidth is 184, six pixels
		' wider than the button on each side.
		Dim ButtonWidth As Integer = IconOverlapp + 2 * PanelExtension ' Verbreiterung der Schaltflächen, PanelBreite - Überstand links / rechts
		Dim ButtonLeftOverlapp As Integer = ButtonWidth \ 2 - IconLeftOverlapp
		Dim PanelWidth As Integer = ButtonWidth + 12
		' The two sort buttons share what is left of the panel after the 30-pixel create button
		' and four inner margins: CInt((184 − 30 − 32) / 2) = 61 pixels each.
		Dim ButtonOrderWidth As Integer = CInt((PanelWidth - 30 - 4 * PanelInnerMargin) / 2)

		' Re-entrant calls stop here, before any control is moved.
		If IsSetProjectDataActive = True Then
			Exit Sub
		End If
		IsSetProjectDataActive = True

		' PreSettings
		LeftCorner = XDashbAdjust - CInt(2.5 * ButtonWidth) - 2 * IconsDistHori  ' Positionsverschiebung Linke obere Ecke

		' Positions- und Größentest
		With Form_Schreibtisch
			' Centres the logo vertically in the band that starts below the icon row at 135 + 72 =
			' 207 and leaves 30 pixels at the bottom. For a form 907 pixels high and a 200-pixel
			' logo, Top = 335 − 100 + 207 = 442.
			.pic_Logo.Top = CInt((Form_Schreibtisch.Height - (TopCorner + IconOverlapp + 30)) / 2) - CInt(.pic_Logo.Height / 2) + TopCorner + IconOverlapp
			.pic_Logo.Left = CInt(Form_Schreibtisch.Width / 2) - CInt(.pic_Logo.Width / 2)

			' The dashboard is made visible inside the guarded section, before its columns are
			' placed.
			.Visible = True

			' LeftCorner is half the form width minus 2.5 buttons and two gaps. This centres five
			' 172-pixel columns with four 30-pixel gaps (980 pixels in total): for a form 1600
			' wide, LeftCorner is 800 − 430 − 60 = 310 and the last column ends at 1290.
			DockingPointMainTextbox.X = LeftCorner        ' keine Verschiebung
			DockingPointMainTextbox.Y = TopCorner         ' keine Verschiebung

			DockingPointMainTextbox.Width = IconOverlapp
			DockingPointMainTextbox.Height = IconOverlapp

			'#### Charaktere ####
			.pic_Charaktere.Top = DockingPointMainTextbox.Y
			' Column X + 50 centres the 72-pixel icon over the 172-pixel button below it.
			.pic_Charaktere.Left = DockingPointMainTextbox.X + ButtonLeftOverlapp
			.pic_Charaktere.Height = Iconsize
			.pic_Charaktere.Width = Iconsize
			' Docking and anchoring are switched off so that the explicit Top, Left and Width
			' values set below are not overridden by docking or by anchor adjustments when the
			' form resizes.
			.btx_Charaktere.Dock = DockStyle.None
			.btx_Charaktere.Anchor = AnchorStyles.None
			' The button starts 8 pixels above the icon's bottom edge (135 + 72 − 8 = 199), so the
			' two overlap; BringToFront keeps the button drawn over the picture.
			.btx_Charaktere.Top = DockingPointMainTextbox.Y + DockingPointMainTextbox.Height - IconsDistVert
			.btx_Charaktere.Left = DockingPointMainTextbox.X
			.btx_Charaktere.Width = ButtonWidth
			.btx_Charaktere.FlatStyle = FlatStyle.System
			.btx_Charaktere.BringToFront()
			' The panel hangs 1 pixel below the button and starts 6 pixels further left. Its width
			' of 184 makes it stick out 6 pixels on both sides of the button.
			.pan_Charaktere.Top = .btx_Charaktere.Top + .btx_Charaktere.Height + 1
			.pan_Charaktere.Left = .btx_Charaktere.Left - 6
			.pan_Charaktere.Width = PanelWidth
			.btn_SortNumber_Charaktere.Left = PanelInnerMargin
			.btn_SortNumber_Charaktere.Width = ButtonOrderWidth
			' The second sort button follows the first after one margin: 8 + 61 + 8 = 77, ending
			' at 138.
			.btn_SortAlpha_Charaktere.Left = PanelInnerMargin + ButtonOrderWidth + PanelInnerMargin
			.btn_SortAlpha_Charaktere.Width = ButtonOrderWidth
			.btn_Create_Charakter.Width = 30
			' The create button and the search icon share the right-hand column: 184 − 8 − 30 =
			' 146, ending 8 pixels before the panel edge.
			.btn_Create_Charakter.Left = PanelWidth - PanelInnerMargin - 30
			.pic_Search_Charakter.Left = PanelWidth - PanelInnerMargin - 30
			.pan_Trenner1_Charaktere.Left = PanelInnerMargin
			.pan_Trenner1_Charaktere.Width = PanelWidth - 2 * PanelInnerMargin
			.t_Search_Charakter.Left = PanelInnerMargin
			' The search box runs from 8 to 138, one margin short of the 30-pixel column: 184 − 30
			' − 24 = 130.
			.t_Search_Charakter.Width = PanelWidth - 30 - 3 * PanelInnerMargin
			.pan_Trenner2_Charaktere.Left = PanelInnerMargin
			.pan_Trenner2_Charaktere.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Charaktere.Left = PanelInnerMargin
			' Separators and grid span the panel minus both inner margins, 168 pixels.
			.dgv_Charaktere.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Charaktere.Columns(1).Width = ButtonWidth
			.dgv_Charaktere.BackgroundColor = Col_CharaktereList

			'#### Orte ####
			DockingPointMainTextbox.X += ButtonWidth + IconsDistHori
			' Each further column repeats the same layout after X has moved on by ButtonWidth +
			' IconsDistHori = 202 pixels; only the controls and the list colour differ.
			.pic_Orte.Top = DockingPointMainTextbox.Y
			.pic_Orte.Left = DockingPointMainTextbox.X + ButtonLeftOverlapp
			.pic_Orte.Height = Iconsize
			.pic_Orte.Width = Iconsize
			.btx_Orte.Dock = DockStyle.None
			.btx_Orte.Anchor = AnchorStyles.None
			.btx_Orte.Top = DockingPointMainTextbox.Y + DockingPointMainTextbox.Height - IconsDistVert
			.btx_Orte.Left = DockingPointMainTextbox.X
			.btx_Orte.Width = ButtonWidth
			.btx_Orte.FlatStyle = FlatStyle.System
			.btx_Orte.BringToFront()
			.pan_Orte.Top = .btx_Orte.Top + .btx_Orte.Height + 1
			.pan_Orte.Left = .btx_Orte.Left - 6
			.pan_Orte.Width = PanelWidth
			.btn_SortNumber_Orte.Left = PanelInnerMargin
			.btn_SortNumber_Orte.Width = ButtonOrderWidth
			.btn_SortAlpha_Ort.Left = PanelInnerMargin + ButtonOrderWidth + PanelInnerMargin
			.btn_SortAlpha_Ort.Width = ButtonOrderWidth
			.btn_Create_Ort.Width = 30
			.btn_Create_Ort.Left = PanelWidth - PanelInnerMargin - 30
			.pic_Search_Ort.Left = PanelWidth - PanelInnerMargin - 30
			.pan_Trenner1_Orte.Left = PanelInnerMargin
			.pan_Trenner1_Orte.Width = PanelWidth - 2 * PanelInnerMargin
			.t_Search_Orte.Left = PanelInnerMargin
			.t_Search_Orte.Width = PanelWidth - 30 - 3 * PanelInnerMargin
			.pan_Trenner2_Orte.Left = PanelInnerMargin
			.pan_Trenner2_Orte.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Orte.Left = PanelInnerMargin
			.dgv_Orte.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Orte.Columns(1).Width = ButtonWidth
			.dgv_Orte.BackgroundColor = Col_OrteList

			'#### Dinge ####
			DockingPointMainTextbox.X += ButtonWidth + IconsDistHori
			.pic_Dinge.Top = DockingPointMainTextbox.Y
			.pic_Dinge.Left = DockingPointMainTextbox.X + ButtonLeftOverlapp
			.pic_Dinge.Height = Iconsize
			.pic_Dinge.Width = Iconsize
			.btx_Objekte.Dock = DockStyle.None
			.btx_Objekte.Anchor = AnchorStyles.None
			.btx_Objekte.Top = DockingPointMainTextbox.Y + DockingPointMainTextbox.Height - IconsDistVert
			.btx_Objekte.Left = DockingPointMainTextbox.X
			.btx_Objekte.Width = ButtonWidth
			.btx_Objekte.FlatStyle = FlatStyle.System
			.btx_Objekte.BringToFront()
			.pan_Objekte.Top = .btx_Objekte.Top + .btx_Objekte.Height + 1
			.pan_Objekte.Left = .btx_Objekte.Left - 6
			.pan_Objekte.Width = PanelWidth
			.btn_SortNumber_Objekte.Left = PanelInnerMargin
			.btn_SortNumber_Objekte.Width = ButtonOrderWidth
			.btn_SortAlpha_Objekte.Left = PanelInnerMargin + ButtonOrderWidth + PanelInnerMargin
			.btn_SortAlpha_Objekte.Width = ButtonOrderWidth
			.btn_Create_Objekt.Width = 30
			.btn_Create_Objekt.Left = PanelWidth - PanelInnerMargin - 30
			.pic_Search_Objekte.Left = PanelWidth - PanelInnerMargin - 30
			.pan_Trenner1_Objekte.Left = PanelInnerMargin
			.pan_Trenner1_Objekte.Width = PanelWidth - 2 * PanelInnerMargin
			.t_Search_Objekte.Left = PanelInnerMargin
			.t_Search_Objekte.Width = PanelWidth - 30 - 3 * PanelInnerMargin
			.pan_Trenner2_Objekte.Left = PanelInnerMargin
			.pan_Trenner2_Objekte.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Objekte.Left = PanelInnerMargin
			.dgv_Objekte.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Objekte.Columns(1).Width = ButtonWidth
			.dgv_Objekte.BackgroundColor = Col_DingeList

			'#### Recherche ####
			DockingPointMainTextbox.X += ButtonWidth + IconsDistHori
			.pic_Recherche.Top = DockingPointMainTextbox.Y
			.pic_Recherche.Left = DockingPointMainTextbox.X + ButtonLeftOverlapp
			.pic_Recherche.Height = Iconsize
			.pic_Recherche.Width = Iconsize
			.btx_Recherche.Dock = DockStyle.None
			.btx_Recherche.Anchor = AnchorStyles.None
			.btx_Recherche.Top = DockingPointMainTextbox.Y + DockingPointMainTextbox.Height - IconsDistVert
			.btx_Recherche.Left = DockingPointMainTextbox.X
			.btx_Recherche.Width = ButtonWidth
			.btx_Recherche.FlatStyle = FlatStyle.System
			.btx_Recherche.BringToFront()
			.pan_Recherche.Top = .btx_Recherche.Top + .btx_Recherche.Height + 1
			.pan_Recherche.Left = .btx_Recherche.Left - 6
			.pan_Recherche.Width = PanelWidth
			.btn_SortNumber_Recherche.Left = PanelInnerMargin
			.btn_SortNumber_Recherche.Width = ButtonOrderWidth
			.btn_SortAlpha_Recherche.Left = PanelInnerMargin + ButtonOrderWidth + PanelInnerMargin
			.btn_SortAlpha_Recherche.Width = ButtonOrderWidth
			.btn_Create_Recherche.Width = 30
			.btn_Create_Recherche.Left = PanelWidth - PanelInnerMargin - 30
			.pic_Search_Recherche.Left = PanelWidth - PanelInnerMargin - 30
			.pan_Trenner1_Recherche.Left = PanelInnerMargin
			.pan_Trenner1_Recherche.Width = PanelWidth - 2 * PanelInnerMargin
			.t_Search_Recherche.Left = PanelInnerMargin
			.t_Search_Recherche.Width = PanelWidth - 30 - 3 * PanelInnerMargin
			.pan_Trenner2_Recherche.Left = PanelInnerMargin
			.pan_Trenner2_Recherche.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Recherche.Left = PanelInnerMargin
			.dgv_Recherche.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Recherche.Columns(1).Width = ButtonWidth
			.dgv_Recherche.BackgroundColor = Col_RechercheList

			'#### Welt ####
			DockingPointMainTextbox.X += ButtonWidth + IconsDistHori
			.pic_Welt.Top = DockingPointMainTextbox.Y
			.pic_Welt.Left = DockingPointMainTextbox.X + ButtonLeftOverlapp
			.pic_Welt.Height = Iconsize
			.pic_Welt.Width = Iconsize
			' The Welt column uses bxx_Welt as its button, and its grid gets no list background
			' colour in this method.
			.bxx_Welt.Dock = DockStyle.None
			.bxx_Welt.Anchor = AnchorStyles.None
			.bxx_Welt.Top = DockingPointMainTextbox.Y + DockingPointMainTextbox.Height - IconsDistVert
			.bxx_Welt.Left = DockingPointMainTextbox.X
			.bxx_Welt.Width = ButtonWidth
			.bxx_Welt.FlatStyle = FlatStyle.System
			.bxx_Welt.BringToFront()
			.pan_Welt.Top = .bxx_Welt.Top + .bxx_Welt.Height + 1
			.pan_Welt.Left = .bxx_Welt.Left - 6
			.pan_Welt.Width = PanelWidth
			.btn_SortNumber_Welt.Left = PanelInnerMargin
			.btn_SortNumber_Welt.Width = ButtonOrderWidth
			.btn_SortAlpha_Welt.Left = PanelInnerMargin + ButtonOrderWidth + PanelInnerMargin
			.btn_SortAlpha_Welt.Width = ButtonOrderWidth
			.btn_Create_Welt.Width = 30
			.btn_Create_Welt.Left = PanelWidth - PanelInnerMargin - 30
			.pic_Search_Welt.Left = PanelWidth - PanelInnerMargin - 30
			.pan_Trenner1_Welt.Left = PanelInnerMargin
			.pan_Trenner1_Welt.Width = PanelWidth - 2 * PanelInnerMargin
			.t_Search_Welt.Left = PanelInnerMargin
			.t_Search_Welt.Width = PanelWidth - 30 - 3 * PanelInnerMargin
			.pan_Trenner2_Welt.Left = PanelInnerMargin
			.pan_Trenner2_Welt.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Welt.Left = PanelInnerMargin
			.dgv_Welt.Width = PanelWidth - 2 * PanelInnerMargin
			.dgv_Welt.Columns(1).Width = ButtonWidth

			' ##################################################################################
			' SET AUSBLENDEN
			' ##################################################################################
			.lbl_Projekttitel.Visible = PRJ_Active
			' Column icons and their buttons appear only while a project is loaded.
			.pic_Charaktere.Visible = PRJ_Active
			.btx_Charaktere.Visible = PRJ_Active
			' Sort-by-number buttons also need ProgramCategory above 1. btn_SortNumber_Wiki is
			' switched here as well, although this method does not position it.
			.btn_SortNumber_Charaktere.Visible = PRJ_Active And ProgramCategory > 1
			.btn_SortNumber_Orte.Visible = PRJ_Active And ProgramCategory > 1
			.btn_SortNumber_Objekte.Visible = PRJ_Active And ProgramCategory > 1
			.btn_SortNumber_Recherche.Visible = PRJ_Active And ProgramCategory > 1
			.btn_SortNumber_Welt.Visible = PRJ_Active And ProgramCategory > 1
			.btn_SortNumber_Wiki.Visible = PRJ_Active And ProgramCategory > 1
			.pic_Orte.Visible = PRJ_Active
			.btx_Orte.Visible = PRJ_Active
			.pic_Dinge.Visible = PRJ_Active
			.btx_Objekte.Visible = PRJ_Active
			.pic_Recherche.Visible = PRJ_Active
			.btx_Recherche.Visible = PRJ_Active
			.pic_Welt.Visible = PRJ_Active
			.bxx_Welt.Visible = PRJ_Active

			If ButtonVisible Then
				.pic_Kalender.Visible = PRJ_Active
				.lbl_Kalender.Visible = PRJ_Active
				.pic_Plotmaker.Visible = PRJ_Active
				.lbl_Plotmaker.Visible = PRJ_Active
				.pic_Zeitstrahl.Visible = PRJ_Active
				.lbl_Zeitstrahl.Visible = PRJ_Active
				.pic_Plans.Visible = PRJ_Active
				.lbl_Plans.Visible = PRJ_Active
				' The backup picture and label stay visible even without a loaded project; the
				' admin label depends only on AdminMode.
				.pic_Sicherung.Visible = True
				.lbl_Sicherung.Visible = True
				.lbl_Admin.Visible = AdminMode
			Else
				' Tool-strip variant: the calendar needs only a project. Timeline, collection box
				' and pin board also need ProgramCategory above 1, and mind map and storyboard
				' need it above 2.
				.tsbtn_Kalender.Visible = PRJ_Active
				.tsbtn_Zeitstrahl.Visible = PRJ_Active And ProgramCategory > 1
				.tsbtn_Sammelbox.Visible = PRJ_Active And ProgramCategory > 1
				.tsbtn_Pinnwand.Visible = PRJ_Active And ProgramCategory > 1
				.tsbtn_Mindmap.Visible = PRJ_Active And ProgramCategory > 2
				.tsbtn_Storyboard.Visible = PRJ_Active And ProgramCategory > 2
			End If

			' A new database disables the open-project menu entry. Nothing in this method turns it
			' back on, so clearing NewDB alone does not re-enable it.
			If NewDB Then
				CType(.menubtn_Open_Project, ToolStripMenuItem).Enabled = False
			End If
		End With

		' Note positions are adjusted only when the dashboard is neither minimised nor maximised.
		If Form_Schreibtisch.WindowState = FormWindowState.Normal Then NotizpositionenAnpassen()
		' Clearing the flag lets the next call lay out the dashboard again.
		IsSetProjectDataActive = False

	End Sub

	''' <summary> Setzt die Hintergrundfarbe des Dasbhoards auf (Schreibtisch) System-Farbschema </summary>
	Public Sub Set_DefaultBackground()
		' Stays the default Color value if the system table holds no dashboard colour, and in that
		' case is handed to Set_BGColor as it is.
		Dim BGCol As Color
		Dim BGPic As String = ""

		'#### Form Burger (Dashboard) ####
		Call ChangeColorsAndFontsInForm(Form_Schreibtisch, Col_Default)

		' ggfs. eigene Hintergrundfarbe laden
		If Not IsNothing(GetDBTableValue("T00_System", 1, "T00_DashBoardFarbe")) Then
			Try
				' The stored value is read from row 1 of T00_System as a packed ARGB integer; any
				' failure in reading or converting it falls back to WhiteSmoke.
				BGCol = Color.FromArgb(CInt(GetDBTableValue("T00_System", 1, "T00_DashBoardFarbe")))
			Catch
				BGCol = Color.WhiteSmoke
			End Try
		End If

		' A missing value and a failed conversion both give an empty picture path.
		If IsNothing(GetDBTableValue("T00_System", 1, "T00_DashBoardBild")) Then
			BGPic = ""
		Else
			Try
				BGPic = GetDBTableValue("T00_System", 1, "T00_DashBoardBild").ToString()
			Catch
				BGPic = ""
			End Try
		End If

		' A path already held by the form wins over the stored picture, and the stored picture
		' wins over the colour. With either image the form turns black behind it and the logo is
		' hidden.
		If Form_Schreibtisch.HintergrundbildPfad > "" Then
			Load_BGImage(Form_Schreibtisch.BackgroundImage, Form_Schreibtisch.HintergrundbildPfad)
			Form_Schreibtisch.BackColor = Color.Black
			Form_Schreibtisch.pic_Logo.Visible = False
		ElseIf BGPic > "" Then
			Load_BGImage(Form_Schreibtisch.BackgroundImage, BGPic)
			Form_Schreibtisch.BackColor = Color.Black
			Form_Schreibtisch.pic_Logo.Visible = False
		Else
			' Passing a Color selects the Color overload of Set_BGColor, which also empties the
			' form's picture path.
			Call Set_BGColor(BGCol)
		End If

		Form_Schreibtisch.Refresh()
	End Sub

	''' <summary> Passt die Hintergrundfarbe an über eine Systemfarbe </summary>
	''' <param name="Nr">		ID einer vordefinierten, systemweiten Farbe</param>
	Public Sub Set_BGColor(ByVal Nr As Byte)
		' The background image is cleared first so that the plain colour shows.
		Form_Schreibtisch.BackgroundImage = Nothing

		' Numbers 1 to 6 map to DashboardCol1 to DashboardCol6, each with a logo; only 4 uses
		' LogoTransa.png. Any other number matches no case: the back colour stays as it was and no
		' logo is loaded, but the image is still cleared and the logo made visible.
		Select Case Nr

			Case 1		'#### DodgerBlue ####
				Form_Schreibtisch.BackColor = DashboardCol1
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case 2		'#### Maroon ####
				Form_Schreibtisch.BackColor = DashboardCol2
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case 3		'#### Silver ####
				Form_Schreibtisch.BackColor = DashboardCol3
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case 4		'#### Dashmark ####
				Form_Schreibtisch.BackColor = DashboardCol4
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "LogoTransa.png")

			Case 5		'#### noir-blur ####
				Form_Schreibtisch.BackColor = DashboardCol5
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case 6		'#### noir-light ####
				Form_Schreibtisch.BackColor = DashboardCol6
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

		End Select

		' Emptying the path means the next Set_DefaultBackground falls through to the stored
		' picture or colour instead of reusing this form's own path.
		Form_Schreibtisch.HintergrundbildPfad = ""
		Form_Schreibtisch.pic_Logo.Visible = True

	End Sub

	''' <summary> Passt die Hintergrundfarbe des Start-Dashboards (Schreibtisch) an </summary>
	''' <param name="BGColor">	Wert der Hintergrundfarbe von Form_Schreibtisch.BackColor</param>
	Public Sub Set_BGColor(ByVal BGColor As Color)
		Form_Schreibtisch.BackgroundImage = Nothing
		' If the form rejects the colour (Windows Forms refuses a transparent back colour on a
		' form), the fallback DashboardCol5 only steers the logo choice below; BackColor keeps its
		' previous value.
		Try
			Form_Schreibtisch.BackColor = BGColor
		Catch
			BGColor = DashboardCol5
		End Try

		' Color equality compares how a colour was created as well as its ARGB value. A colour
		' read back through FromArgb therefore matches a DashboardCol value only if that value was
		' also built from ARGB. Unmatched colours get the default logo, and only DashboardCol4
		' gets LogoTransa.png.
		Select Case BGColor

			Case DashboardCol1		'#### DodgerBlue ####
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case DashboardCol2		'#### Maroon ####
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case DashboardCol3		'#### Silver ####
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case DashboardCol4		'#### Dashmark ####
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "LogoTransa.png")

			Case DashboardCol5		'#### noir-blur ####
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case DashboardCol6		'#### noir-light ####
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

			Case Else
				Load_BGImage(Form_Schreibtisch.pic_Logo.BackgroundImage, GraphicsPath & "Logo_komplett_trans.png")

		End Select

		Form_Schreibtisch.HintergrundbildPfad = ""
		Form_Schreibtisch.pic_Logo.Visible = True

	End Sub

	''' <summary>
	''' Setzt die Systemfarben in allen Formularen
	''' </summary>
	Public Sub Set_GUI_SystemColors()

		' Every listed form is painted with Col_Default except Form_Notiz, which gets Col_Notizen.
		' A form that is not listed here is not recoloured by this method.
		Call ChangeColorsAndFontsInForm(Form_Manuskript, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Album, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_AlbumZoom, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Beziehung, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Charaktere, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Ereignis, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Hilfe, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Jahresübersicht, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Kalender, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Kapitel, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Kapitelmanager, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Notiz, Col_Notizen)
		Call ChangeColorsAndFontsInForm(Form_Objekte, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Orte, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Projekt, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Projektauswahl, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Start, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_SuchenImText, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Suchergebnis, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_System, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_SystemSupport, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Texteingabe, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_Terminkalender, Col_Default)
		Call ChangeColorsAndFontsInForm(Form_UpdateDB, Col_Default)

	End Sub

	''' <summary>
	''' Paints F and its direct children by name prefix. For text-like controls the Tag selects the
	''' scheme: 0 is editable, 1 is mandatory and 2 is disabled, while any other number leaves the
	''' colours alone. A Tag that cannot become a number shows a message and ends this call, so the
	''' remaining controls of that container stay unpainted. Only group boxes are descended into.
	''' </summary>
	Public Sub ChangeColorsAndFontsInForm(ByVal F As Control, ByVal BK As Color)
		Dim c As Control
		Dim obj As String
		Dim T As Long
		Dim Col46 As Color = Color.Gainsboro

		obj = F.Name
		F.BackColor = BK
		' T first holds the child count and is then reused for each control's Tag value.
		T = F.Controls.Count

		For Each c In F.Controls
			obj = c.Name
			' The two-letter prefix alone decides the branch, and each branch casts to its control
			' type, so every control with that prefix is expected to be of that type.
			Select Case Left(obj, 2)
				Case "Ta"
					' Setze alle TabControls
					With CType(c, TabControl)
						For Each tb As TabPage In CType(c, TabControl).TabPages
						Next
					End With

				Case "t_"
					With CType(c, TextBox)
						Try
							' An empty Tag converts to 0, so an untagged text box gets the
							' editable colours.
							T = .Tag
						Catch
							MsgBox("Fehler beim Setzen der Farben für Control " & obj, MsgBoxStyle.Exclamation, " # FEHLENDE DATENDEFINITION # ")
							' Exit Sub leaves only the current call; when that call is the
							' recursion for a group box, the loop of the enclosing form carries
							' on.
							Exit Sub
						End Try

						Select Case T
							Case 0
								.BackColor = TextEditEnabledBG
								.ForeColor = TextEditEnabledFC
							Case 1
								.BackColor = MandatoryBG
								.ForeColor = TextEditEnabledFC
							Case 2
								.BackColor = TextEditDisabledBG
								.ForeColor = TextEditDisabledFC
						End Select
					End With

				Case "bt"	' Buttons
					With CType(c, Button)
						If .Name = "btn_Charaktere" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Orte" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Objekte" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Recherchen" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Welt" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Wiki" Then .BackColor = Col_ButtonBG

						If .Name = "btn_Notizen" Then .BackColor = Col_ButtonBG

						If .Name = "btn_Kalender" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Zeitstrahl" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Sammelbox" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Mindmap" Then .BackColor = Col_ButtonBG
						If .Name = "btn_Entwurf" Then .BackColor = Col_ButtonBG

						.BackColor = Color.DimGray
						.FlatAppearance.MouseOverBackColor = Color.DimGray
						' Only names starting with btn get Set_ButtonStyle. The dashboard's btx_
						' buttons share the bt prefix, so they get the DimGray colours but not
						' that style.
						If Left(obj, 3) = "btn" Then Set_ButtonStyle(CType(c, Button))
					End With

				Case "pi"
					' Only pictures named pic_edit… or pic_delete… get the Gainsboro background;
					' other pictures keep theirs.
					With CType(c, PictureBox)
						' picEditierenVerwerfen
						If Left(obj, 8) = "pic_edit" Or Left(obj, 10) = "pic_delete" Then .BackColor = Col46
					End With

				Case "dg"	' DataGridViewListbox
					' Grids get the list background, Gainsboro column headers and the selection
					' colour.
					With CType(c, DataGridView)
						.BackgroundColor = DGVlistBG
						.ColumnHeadersDefaultCellStyle.BackColor = Col46
						.DefaultCellStyle.SelectionBackColor = Col_SelektionDGV
					End With

				Case "cl"	' Checklistbox
					With CType(c, CheckedListBox)
						.BackColor = DGVlistBG

					End With

				Case "cb"	' Combobox
					With CType(c, ComboBox)
						' Unlike text boxes, a combo box without a Tag shows an information
						' message with its name, keeps its colours, and the loop moves on to the
						' next control.
						If .Tag IsNot Nothing Then
							Try
								T = .Tag
							Catch
								MsgBox("Fehler beim Setzen der Farben für Control " & obj, MsgBoxStyle.Exclamation, " # FEHLENDE DATENDEFINITION # ")
								Exit Sub
							End Try

							Select Case T
								Case 0
									.BackColor = TextEditEnabledBG
									.ForeColor = TextEditEnabledFC
								Case 1
									.BackColor = MandatoryBG
									.ForeColor = TextEditEnabledFC
								Case 2
									.BackColor = TextEditDisabledBG
									.ForeColor = TextEditDisabledFC
							End Select
						Else
							MsgBox("Name des Controls: " & obj, MsgBoxStyle.Information, "Fehler bei Farbzuweisung")
						End If
					End With

				Case "nu"	' NumericUpDown
					With CType(c, NumericUpDown)
						Try
							T = .Tag
						Catch
							MsgBox("Fehler beim Setzen der Farben für Control " & obj, MsgBoxStyle.Exclamation, " # FEHLENDE DATENDEFINITION # ")
							Exit Sub
						End Try

						Select Case T
							Case 0
								.BackColor = TextEditEnabledBG
								.ForeColor = TextEditEnabledFC
							Case 1
								.BackColor = MandatoryBG
								.ForeColor = TextEditEnabledFC
							Case 2
								.BackColor = TextEditDisabledBG
								.ForeColor = TextEditDisabledFC
						End Select
					End With

				Case "lb"		' Listbox
					' Labels named lbl_ share the lb prefix; the type check keeps them out of the
					' ListBox cast.
					If TypeOf c Is ListBox Then
					With CType(c, ListBox)
						Try
							T = .Tag
						Catch
							MsgBox("Fehler beim Setzen der Farben für Control " & obj, MsgBoxStyle.Exclamation, " # FEHLENDE DATENDEFINITION # ")
							Exit Sub
						End Try

						Select Case T
							Case 0
								.BackColor = TextEditEnabledBG
								.ForeColor = TextEditEnabledFC
							Case 1
								.BackColor = MandatoryBG
								.ForeColor = TextEditEnabledFC
							Case 2
								.BackColor = TextEditDisabledBG
								.ForeColor = TextEditDisabledFC
						End Select
					End With
					End If

				Case "fr"    ' Groupboxes
					With CType(c, GroupBox)
						For Each frame As Control In .Controls
							' The group box is painted with Col_Default whatever colour its form
							' received, and its children go through the same prefix rules.
							ChangeColorsAndFontsInForm(CType(c, GroupBox), Col_Default)
						Next
					End With

				Case "tv"   ' Treeview
					With CType(c, TreeView)
						.BackColor = DGVlistBG
					End With

				' Controls whose names start with pa land in this empty case and keep their
				' colours; only px panels receive Col_Default.
				Case "pa"
				Case "px"		'  Panels Farbsetzung
					With CType(c, Panel)
						.BackColor = Col_Default
					End With

			End Select

		Next c

	End Sub
End Module
