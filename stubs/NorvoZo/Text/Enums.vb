' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' The enumerations 004_Seite1 names. Where the program applies one of them to a plain WinForms
' control (BorderStyle, HorizontalAlignment in files that import NorvoZo), the values are the
' WinForms ones. Raw numbers the program passes (FindOptions 16/64, FontUnderlineStyle 16912,
' DialogUnit 1, ViewMode 512, MiniToolbarButton 16) are given a meaning here.
Namespace NorvoZo

    ''' <summary>Border of the text control; numbered like System.Windows.Forms.BorderStyle.</summary>
    Public Enum BorderStyle
        None = 0
        FixedSingle = 1
        Fixed3D = 2
    End Enum

    ''' <summary>Paragraph alignment; numbered like System.Windows.Forms.HorizontalAlignment (plus Justify).</summary>
    Public Enum HorizontalAlignment
        Left = 0
        Right = 1
        Center = 2
        Justify = 3
    End Enum

    ''' <summary>Unit of the values in dialogs (only stored).</summary>
    Public Enum DialogUnit
        point = 1
    End Enum

    ''' <summary>What the user may do in the control; the program itself may always change the text.</summary>
    <Flags>
    Public Enum EditMode
        ReadAndWrite = 0
        SelectionOnly = 1
        ViewOnly = 2
    End Enum

    ''' <summary>
    ''' Search options. Without MatchCase the search ignores case (NoUpperLowerCaseMatch says so
    ''' explicitly); WholeWord (64) only finds hits with no letter or digit on either side. Find
    ''' never shows a message box, so NoMessageBox (16) changes nothing.
    ''' </summary>
    <Flags>
    Public Enum FindOptions
        MatchCase = 4
        NoMessageBox = 16
        WholeWord = 64
        NoUpperLowerCaseMatch = 128
    End Enum

    ''' <summary>
    ''' Underline of characters. 16912 is the value the program sets for its "underline all"
    ''' shortcut, so it is the plain single line; a value that is none of these (such as the
    ''' 20992 set on pasted text together with Bold/Italic = False) means no underline.
    ''' </summary>
    Public Enum FontUnderlineStyle
        None = 0
        [Single] = 16912
        ThickSingleLine = 16913
        Dash = 16914
        SingleAccounting = 16915
    End Enum

    ''' <summary>Kinds of headers and footers of a section.</summary>
    Public Enum HeaderFooterType
        Header = 1
        FirstPageHeader = 2
        Footer = 16
        FooterFirst = 32
        FooterEven = 64
    End Enum

    ''' <summary>How images are written with a document (only stored: this control keeps no images).</summary>
    Public Enum ImageSaveMode
        SaveAsFile = 1
        Delayed = 2
    End Enum

    ''' <summary>Whether typed characters are inserted or replace the following ones.</summary>
    Public Enum InsertionMode
        InsertText = 0
        Overwrite = 1
    End Enum

    ''' <summary>
    ''' Unit in which the ruler and dialogs show the page. Once PageUnit is set (either unit), PageSize
    ''' and PageMargins are in millimetres; until then they are hundredths of an inch (the designer's
    ''' 827 x 1170 is an A4 page).
    ''' </summary>
    Public Enum MeasuringUnit
        Centimeter = 1
        Millimeter = 2
    End Enum

    ''' <summary>Buttons of the mini toolbar (only stored).</summary>
    Public Enum MiniToolbarButton
        None = 0
        [Default] = 1
    End Enum

    ''' <summary>How a page number is written.</summary>
    Public Enum NumberFormat
        ArabicNumbers = 1
        VerticalBars = 2
        DoubleByteArabicNumberString = 3
    End Enum

    ''' <summary>Where a ruler sits.</summary>
    Public Enum RulerBarAlignment
        Top = 0
        VerticalLeftOrTop = 1
    End Enum

    ''' <summary>Scale of a ruler.</summary>
    Public Enum RulerBarScaleUnit
        Centimeters = 1
    End Enum

    ''' <summary>Kind of a section break (flags).</summary>
    <Flags>
    Public Enum SectionBreakKind
        OddPageSectionBreak = 1
        ClearTextFrames = 2
        LinkPreviousPagesHeadersAndFooters = 4
    End Enum

    ''' <summary>File formats for Load and Save with a path.</summary>
    Public Enum StreamType
        RichTextFormat = 1
        HTMLFormat = 2
        MSWord = 3
        AdobePDF = 4
    End Enum

    ''' <summary>Formats for Load, Save and Append with a string.</summary>
    Public Enum StringStreamType
        PlainText = 0
        RichTextFormat = 1
    End Enum

    ''' <summary>How the document is shown (only stored).</summary>
    Public Enum ViewMode
        NormalDisabledMargin = 1
        DraftView = 2
    End Enum

    ''' <summary>Kind of a tab stop (named by the program, no member used).</summary>
    Public Enum TabType
        LeftTab = 0
    End Enum

    ''' <summary>Where the context menu of the control was asked for.</summary>
    Public Enum ContextMenuLocation
        TextArea = 1
        TextFrame = 2
        TableCell = 3
    End Enum

End Namespace
