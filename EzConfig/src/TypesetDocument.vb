' Lays out printed pages by drawing text, bars, boxes and images through a PrintDocument subclass.
' It keeps a drawing cursor in printer units (hundredths of an inch) measured from the page
' corner, while callers give most positions in a chosen unit measured from the top and left
' margins. OnBeginPrint resets fonts, counters and colours for a job. OnPrintPage captures each
' page's Graphics, margins and right and bottom edges, then raises PrintPage; inside that handler
' the caller positions the cursor with MoveA or MoveR and calls SetText, LineDraw, Box, SolidBox
' or DrawImage. SetText cuts lines to width through FitText and GetToken and reports whether text
' remains, so a handler can loop, check PastBottom, and end the job with EndDoc or cancel it with
' Abort. Font attributes live in the nested MyFont, which rebuilds its Font lazily after any
' change.
Imports System.Drawing.Printing


Public Class TypesetDocument
    Inherits System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Units for every public coordinate and size, converted through ToPrtUnits and ToUnits; INCHES
    ''' has the value 0, so it is in effect until Units is set.
    ''' </summary>
    Enum TYPESET_UNITS
        INCHES = 0
        CENTIINCHS = 1
        POINTS = 2
        MILLIMETERS = 3
        CENTIMETERS = 4
        TWIPS = 5
    End Enum
    ''' <summary>
    ''' No member has the value 0, so SetText takes an omitted Mode (0) as LEFT.
    ''' </summary>
    Enum JUST_MODE As Byte
        LEFT = 76
        CENTER = 67
        RIGHT = 82
        NONE = 78
    End Enum

    ''' <summary>
    ''' Printer units per inch: margins, edges and the cursor are all stored in hundredths of an
    ''' inch, the scale of the print Graphics' default unit, and user values are converted to and
    ''' from this scale.
    ''' </summary>
    Private Const UNITS_PER_INCH As Single = 100.0F
    Private Const POINTS_PER_INCH As Single = 72.27F
    Private Const CM_PER_INCH As Single = 2.54F
    Private Const MM_PER_INCH As Single = 25.4F
    Private Const TWIPS_PER_INCH As Single = 1440.0F

    Private Prt As PrinterSettings
    Private PrintFont As New MyFont
    ''' <summary>
    ''' Holds the font attributes and builds the Font lazily: each property setter only records its
    ''' value and raises m_NeedNewFont, and the Font getter constructs a new Font from family, size
    ''' and style on the next read.
    ''' </summary>
    Private Class MyFont
        Private m_Family As FontFamily
        Private m_Size As Single
        Private m_Bold As Boolean
        Private m_Transparent As Boolean
        Private m_Italic As Boolean
        Private m_Underline As Boolean
        Private m_Strikeout As Boolean
        Private m_Style As FontStyle = FontStyle.Regular
        Private m_DfltFont As Font = New Font("Arial", 10)
        Private m_Font As Font
        ''' <summary>
        ''' True when an attribute changed since the Font was last built; it is cleared only after a
        ''' successful rebuild, so a failed build is retried on the next read.
        ''' </summary>
        Private m_NeedNewFont As Boolean = False

        Friend Property Family() As FontFamily
            Get
                Return m_Family
            End Get
            Set(ByVal Value As FontFamily)
                m_Family = Value
                m_NeedNewFont = True
            End Set
        End Property
        Friend Property Size() As Single
            Get
                Return m_Size
            End Get
            Set(ByVal Value As Single)
                m_Size = Value
                m_NeedNewFont = True
            End Set
        End Property
        Friend Property Bold() As Boolean
            Get
                Return m_Bold
            End Get
            Set(ByVal Value As Boolean)
                m_Bold = Value
                m_NeedNewFont = True
            End Set
        End Property
        ''' <summary>
        ''' Transparent is stored and flags a rebuild, but the Font getter does not use it in the
        ''' style.
        ''' </summary>
        Friend Property Transparent() As Boolean
            Get
                Return m_Transparent
            End Get
            Set(ByVal Value As Boolean)
                m_Transparent = Value
                m_NeedNewFont = True
            End Set
        End Property
        Friend Property Italic() As Boolean
            Get
                Return m_Italic
            End Get
            Set(ByVal Value As Boolean)
                m_Italic = Value
                m_NeedNewFont = True
            End Set
        End Property
        Friend Property Underline() As Boolean
            Get
                Return m_Underline
            End Get
            Set(ByVal Value As Boolean)
                m_Underline = Value
                m_NeedNewFont = True
            End Set
        End Property
        Friend Property Strikeout() As Boolean
            Get
                Return m_Strikeout
            End Get
            Set(ByVal Value As Boolean)
                m_Strikeout = Value
                m_NeedNewFont = True
            End Set
        End Property
        Friend Property Style() As FontStyle
            Get
                Return m_Style
            End Get
            Set(ByVal Value As FontStyle)
                m_Style = Value
                m_NeedNewFont = True
            End Set
        End Property
        Friend Property Font() As Font
            Get
                Try
                    If m_NeedNewFont Then
                        ' Style is recomputed from the Boolean flags, so a value set through Style
                        ' is replaced here. The FontStyle members are separate bits, so adding
                        ' them combines them: Bold plus Italic gives 3.
                        Style = FontStyle.Regular
                        If Bold Then
                            Style = FontStyle.Bold
                        End If
                        If Italic Then
                            Style += FontStyle.Italic
                        End If
                        If Underline Then
                            Style += FontStyle.Underline
                        End If
                        If Strikeout Then
                            Style += FontStyle.Strikeout
                        End If
                        ' The old Font is disposed only after its replacement was built, so on
                        ' failure the previous Font stays intact; a Font handed to the setter is
                        ' also disposed here once a rebuild happens.
                        Dim oldFont As Font = m_Font
                        m_Font = New Font(m_Family, m_Size, m_Style)
                        If Not IsNothing(oldFont) Then oldFont.Dispose()
                        m_NeedNewFont = False
                    End If
                    Return (m_Font)
                Catch ex As Exception
                    ' Any failure, including an unset family, yields the fixed Arial 10 font
                    ' instead of throwing, with m_Font and the flag left as they were.
                    Return (m_DfltFont)
                End Try
            End Get
            Set(ByVal Value As Font)
                ' Stores the given Font as is: the flag is not cleared and Family is not updated,
                ' so the next attribute change rebuilds from the separate fields.
                m_Font = Value
            End Set
        End Property
    End Class
    Private imgWatermark As Bitmap
    Private m_fgColor, m_bgColor, m_fillColor As Color
    Private m_PrintPageEventArgs As PrintPageEventArgs
    Private m_gdiPage As Graphics
    Private m_PageSettngs As PageSettings
    Private m_Landscape As Boolean
    ''' <summary>
    ''' Margins in printer units, each measured from its own page edge; OnPrintPage reloads them
    ''' from the event's MarginBounds on every page.
    ''' </summary>
    Private m_PageHeight, m_PageWidth, m_LMargin, m_RMargin, m_TMargin, m_BMargin As Single
    Private m_PageBounds As Rectangle
    ''' <summary>
    ''' Drawing cursor in printer units, measured from the page's top-left corner rather than the
    ''' margins. Every drawing call starts here and most move it; it is not reset between pages or
    ''' jobs.
    ''' </summary>
    Private m_C As PointF
    ''' <summary>
    ''' Right and bottom limits of the printable area in printer units (page size less the right or
    ''' bottom margin), used to clamp the cursor and by PastBottom.
    ''' </summary>
    Private REdge As Single
    Private BEdge As Single
    ''' <summary>
    ''' Page is the 1-based number of the current page once OnPrintPage has run, and PageNo can
    ''' overwrite it; PagesSet counts pages that got past the abort check.
    ''' </summary>
    Private Page As Short
    ''' <summary>
    ''' Character that GetToken treats as a forced break; m_WordBreaks holds the characters that end
    ''' a word and stay attached to it.
    ''' </summary>
    Private m_BreakChr As Char
    Private m_WordBreaks As String
    Private PagesSet As Short
    Private data_set As Boolean
    Private m_ErrCnt As Short
    Private m_Abort As Boolean
    Private m_DisplayMode As Boolean
    Private m_SpoolCnt As Integer
    Private m_PagesSpooled As Integer
    Private m_ScaleMode As Integer
    Private m_ScaleWidth As Single
    Private m_ScaleHeight As Single
    Private lSize As Size
    Private m_Units As TYPESET_UNITS
    ''' <summary>
    ''' Converts a length in the current Units to printer units: 2.54 centimetres gives 2.54 * 100 /
    ''' 2.54 = 100, and 36 points gives 36 * 100 / 72.27, about 49.8.
    ''' </summary>
    Private Function ToPrtUnits(ByVal inunits As Single) As Single
        Select Case m_Units
            Case TYPESET_UNITS.CENTIINCHS
                ToPrtUnits = inunits
            Case TYPESET_UNITS.INCHES
                ToPrtUnits = UNITS_PER_INCH * inunits
            Case TYPESET_UNITS.POINTS
                ToPrtUnits = inunits * UNITS_PER_INCH / POINTS_PER_INCH
            Case TYPESET_UNITS.CENTIMETERS
                ToPrtUnits = inunits * UNITS_PER_INCH / CM_PER_INCH
            Case TYPESET_UNITS.MILLIMETERS
                ToPrtUnits = inunits * UNITS_PER_INCH / MM_PER_INCH
            Case TYPESET_UNITS.TWIPS
                ToPrtUnits = inunits * UNITS_PER_INCH / TWIPS_PER_INCH
        End Select
    End Function
    ''' <summary>
    ''' Inverse of ToPrtUnits: 150 printer units read back as 1.5 under INCHES or 38.1 under
    ''' MILLIMETERS.
    ''' </summary>
    Private Function ToUnits(ByVal prtunits As Single) As Single
        Select Case m_Units
            Case TYPESET_UNITS.CENTIINCHS
                ToUnits = prtunits
            Case TYPESET_UNITS.INCHES
                ToUnits = prtunits / UNITS_PER_INCH
            Case TYPESET_UNITS.POINTS
                ToUnits = prtunits * POINTS_PER_INCH / UNITS_PER_INCH
            Case TYPESET_UNITS.CENTIMETERS
                ToUnits = prtunits * CM_PER_INCH / UNITS_PER_INCH
            Case TYPESET_UNITS.MILLIMETERS
                ToUnits = prtunits * MM_PER_INCH / UNITS_PER_INCH
            Case TYPESET_UNITS.TWIPS
                ToUnits = prtunits * TWIPS_PER_INCH / UNITS_PER_INCH
        End Select
    End Function
    ''' <summary>
    ''' Resets per-job state before the first page: font, break characters, page counters, margins,
    ''' abort flag and colours. The cursor, Units and orientation are not touched, so they carry
    ''' over from the previous job.
    ''' </summary>
    Protected Overloads Overrides Sub OnBeginPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(e)
        ' Setting Size and the style flags below marks the font for rebuilding, so this Verdana
        ' font is replaced at the first read by one built from Family and these values, or by the
        ' Arial 10 fallback if that build fails.
        PrintFont.Font = New Font("Verdana", 10)
        m_BreakChr = ";"
        m_WordBreaks = " ,)!]"
        Page = 0
        PagesSet = 0
        m_ScaleMode = 2
        PrintFont.Size = 10
        PrintFont.Bold = False
        PrintFont.Italic = False
        PrintFont.Strikeout = False
        PrintFont.Underline = False
        PrintFont.Transparent = True
        m_LMargin = 0
        m_RMargin = 0
        m_TMargin = 0
        m_BMargin = 0
        data_set = False
        m_ErrCnt = 0
        m_Abort = False
        ' With this count m_PagesSpooled wraps back to 0 only after 999999 counted pages, unless
        ' SpoolCnt lowers it.
        m_SpoolCnt = 999999
        m_PagesSpooled = 0
        m_fgColor = Color.Black
        m_bgColor = Color.White
    End Sub

    ''' <summary>
    ''' Disposes the font in use when the job ends; the next OnBeginPrint assigns a fresh one.
    ''' </summary>
    Protected Overloads Overrides Sub OnEndPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnEndPrint(e)
        PrintFont.Font.Dispose()
    End Sub

    Public Property PrinterName() As String
        Get
            PrinterName = PrinterSettings.PrinterName
        End Get
        Set(ByVal Value As String)
            ' An empty name leaves the printer as it is, the default one unless set before.
            If Value <> "" Then PrinterSettings.PrinterName = Value
        End Set
    End Property

    Public Property FontBold() As Boolean
        Get
            FontBold = PrintFont.Bold
        End Get
        Set(ByVal Value As Boolean)
            PrintFont.Bold = Value
        End Set
    End Property

    Public Property FontTransparent() As Boolean
        Get
            FontTransparent = PrintFont.Transparent
        End Get
        Set(ByVal Value As Boolean)
            PrintFont.Transparent = Value
        End Set
    End Property


    Public Property FontUnderline() As Boolean

        Get
            FontUnderline = PrintFont.Underline
        End Get
        Set(ByVal Value As Boolean)
            PrintFont.Underline = Value
        End Set
    End Property

    Public Property FontStrikethru() As Boolean
        Get
            FontStrikethru = PrintFont.Strikeout
        End Get
        Set(ByVal Value As Boolean)
            PrintFont.Strikeout = Value
        End Set
    End Property

    Public Property FontItalic() As Boolean
        Get
            FontItalic = PrintFont.Italic
        End Get
        Set(ByVal Value As Boolean)
            PrintFont.Italic = Value
        End Set
    End Property

    Public Property FontSize() As Single
        Get
            FontSize = PrintFont.Size
        End Get
        Set(ByVal Value As Single)
            PrintFont.Size = Value
        End Set
    End Property

    Public Property FontName() As String
        Get
            FontName = PrintFont.Font.Name
        End Get
        Set(ByVal Value As String)
            ' An unknown family name throws inside New FontFamily; the exception is swallowed and
            ' the previous family stays in effect.
            Try
                Dim InFamily As FontFamily
                InFamily = New FontFamily(Value)
                PrintFont.Family = InFamily
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property PrtFont() As Font
        Get
            PrtFont = PrintFont.Font
        End Get
        Set(ByVal Value As Font)
            PrintFont.Font = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes fgColor as an OLE colour integer, whose low three bytes hold red, green and blue
    ''' from the lowest up: pure red reads as 255, and setting 255 gives pure red.
    ''' </summary>
    Public Property Fore_Color() As Integer
        Get
            Fore_Color = ColorTranslator.ToOle(fgColor)
        End Get
        Set(ByVal Value As Integer)
            fgColor = ColorTranslator.FromOle(Value)
        End Set
    End Property

    Public Property Back_Color() As Integer
        Get
            Back_Color = ColorTranslator.ToOle(bgColor)
        End Get
        Set(ByVal Value As Integer)
            bgColor = ColorTranslator.FromOle(Value)
        End Set
    End Property


    Public Property fgColor() As Color
        Get
            fgColor = m_fgColor
        End Get
        Set(ByVal Value As Color)
            m_fgColor = Value
        End Set
    End Property

    Public Property bgColor() As Color
        Get
            bgColor = m_bgColor
        End Get
        Set(ByVal Value As Color)
            m_bgColor = Value
        End Set
    End Property

    Public Property WordBreakChrs() As String
        Get
            WordBreakChrs = m_WordBreaks
        End Get
        Set(ByVal Value As String)
            m_WordBreaks = Value
        End Set
    End Property

    Public Property Units() As TYPESET_UNITS
        Get
            Units = m_Units
        End Get
        Set(ByVal Value As TYPESET_UNITS)
            m_Units = Value
        End Set
    End Property

    Public Property PageNo() As Short
        Get
            PageNo = Page
        End Get
        Set(ByVal Value As Short)
            Page = Value
        End Set
    End Property
    ''' <summary>
    ''' Stores the margin in printer units (0.75 under INCHES stores 75) and pushes all four
    ''' margins, rounded to whole hundredths, into DefaultPageSettings for later pages. During a
    ''' page the new value is used until the next OnPrintPage reloads the margins from the event.
    ''' </summary>
    Public Property LeftMargin() As Single
        Get
            LeftMargin = ToUnits(m_LMargin)
        End Get
        Set(ByVal Value As Single)
            Dim thisMargin As Margins
            m_LMargin = ToPrtUnits(Value)
            thisMargin = New Margins(CInt(m_LMargin), CInt(m_RMargin), CInt(m_TMargin), CInt(m_BMargin))
            DefaultPageSettings.Margins = thisMargin

        End Set
    End Property

    Public Property TopMargin() As Single
        Get
            TopMargin = ToUnits(m_TMargin)
        End Get
        Set(ByVal Value As Single)
            Dim thisMargin As Margins
            m_TMargin = ToPrtUnits(Value)
            thisMargin = New Margins(CInt(m_LMargin), CInt(m_RMargin), CInt(m_TMargin), CInt(m_BMargin))
            DefaultPageSettings.Margins = thisMargin
        End Set
    End Property
    Public Property RightMargin() As Single
        Get
            RightMargin = ToUnits(m_RMargin)
        End Get
        Set(ByVal Value As Single)
            Dim thisMargin As Margins
            m_RMargin = ToPrtUnits(Value)
            thisMargin = New Margins(CInt(m_LMargin), CInt(m_RMargin), CInt(m_TMargin), CInt(m_BMargin))
            DefaultPageSettings.Margins = thisMargin
            ' REdge is recomputed from the bounds of the last page seen by OnPrintPage, keeping
            ' the clamp limit in step with the new margin; BottomMargin does the same for BEdge.
            REdge = m_PageBounds.Width - m_RMargin
        End Set
    End Property
    Public Property BottomMargin() As Single
        Get
            BottomMargin = ToUnits(m_BMargin)
        End Get
        Set(ByVal Value As Single)
            Dim thisMargin As Margins
            m_BMargin = ToPrtUnits(Value)
            thisMargin = New Margins(CInt(m_LMargin), CInt(m_RMargin), CInt(m_TMargin), CInt(m_BMargin))
            DefaultPageSettings.Margins = thisMargin
            BEdge = m_PageBounds.Height - m_BMargin
        End Set
    End Property

    ''' <summary>
    ''' Width between the left and right margins in current units; PageImageWidth computes the same
    ''' value.
    ''' </summary>
    Public ReadOnly Property PageWidth() As Single
        Get
            PageWidth = ToUnits(m_PageBounds.Width - m_LMargin - m_RMargin)
        End Get
    End Property

    ''' <summary>
    ''' Cursor position relative to the top margin in current units, the same origin MoveA uses;
    ''' GetCurrentX does likewise from the left margin.
    ''' </summary>
    Public ReadOnly Property GetCurrentY() As Single
        Get
            Return ToUnits(m_C.Y - m_TMargin)
        End Get
    End Property

    Public ReadOnly Property GetCurrentX() As Single
        Get
            Return ToUnits(m_C.X - m_LMargin)
        End Get
    End Property



    ''' <summary>
    ''' Lowest usable Y measured from the top margin: on an 1100-unit page with 100-unit margins
    ''' BEdge is 1000, giving 900, or 9 under INCHES.
    ''' </summary>
    Public ReadOnly Property PageBottom() As Single
        Get
            Return ToUnits(BEdge - m_TMargin)
        End Get
    End Property
    Public ReadOnly Property PageRight() As Single
        Get
            Return ToUnits(REdge - m_LMargin)
        End Get
    End Property
    Public Property LandscapeOrientation() As Boolean
        Get
            LandscapeOrientation = m_Landscape
        End Get
        Set(ByVal Value As Boolean)
            m_Landscape = Value
            DefaultPageSettings.Landscape() = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting Abort makes the drawing calls return at once and passes the value to the Cancel flag
    ''' of the page event captured by OnPrintPage, so it needs a page in progress; OnPrintPage also
    ''' skips raising PrintPage while it is set.
    ''' </summary>
    Public Property Abort() As Boolean
        Get
            Dim bSay As Boolean
            bSay = m_Abort
            Return bSay
        End Get
        Set(ByVal Value As Boolean)
            m_Abort = Value
            m_PrintPageEventArgs.Cancel() = Value
        End Set
    End Property
    ''' <summary>
    ''' Period of the m_PagesSpooled counter in OnPrintPage: once the count exceeds this value it
    ''' restarts at 0.
    ''' </summary>
    Public Property SpoolCnt() As Integer
        Get
            Dim bSay As Integer
            bSay = m_SpoolCnt
            Return bSay
        End Get
        Set(ByVal Value As Integer)
            m_SpoolCnt = Value
        End Set
    End Property

    Public ReadOnly Property PageImageHeight() As Single
        Get
            Return ToUnits(m_PageBounds.Height - m_TMargin - m_BMargin)
        End Get
    End Property
    Public ReadOnly Property PageImageWidth() As Single
        Get
            Return ToUnits(m_PageBounds.Width - m_RMargin - m_LMargin)
        End Get
    End Property

    ''' <summary>
    ''' True when moving down by nValue (current units) from the cursor would cross the bottom edge:
    ''' with the cursor at 950, BEdge at 1000 and INCHES, 0.6 adds 60 and gives 1010, so True.
    ''' </summary>
    Public Function PastBottom(ByRef nValue As Single) As Boolean
        Return (IIf((m_C.Y + ToPrtUnits(nValue) > BEdge), True, False))
    End Function

    ''' <summary>
    ''' Measures the rendered height of cText in current units, optionally with a temporary size and
    ''' family. A size of 0 or less and a null font name keep the current settings, and the size is
    ''' restored afterwards. It needs the page Graphics, so it works only during a page.
    ''' </summary>
    Public Function TextHeight(ByVal cText As String, Optional ByVal NewFont As String = Nothing, Optional ByVal lFontSize As Single = 0) As Single
        Dim IArialFamily As New FontFamily("Arial")
        Dim OldSize As Single
        Dim oSize As New SizeF
        If lFontSize > 0 Then
            OldSize = PrintFont.Size
            PrintFont.Size = lFontSize
        End If
        If Not IsNothing(NewFont) Then
            PrintFont.Family = New FontFamily(NewFont)
        End If
        oSize = m_gdiPage.MeasureString(cText, PrintFont.Font)

        If Not IsNothing(NewFont) Then
            ' After a named font the family is set to Arial, whatever it was before the call.
            PrintFont.Family = IArialFamily
        End If
        If lFontSize > 0 Then
            PrintFont.Size = OldSize
        End If
        Return ToUnits(oSize.Height)
    End Function
    ''' <summary>
    ''' Fills the rectangle from corner (UX, UY) to (LX, LY), given in current units from the
    ''' top-left margins, then leaves the cursor at (LX, LY). The margin is added to each coordinate
    ''' in place, and because the parameters are ByRef a caller's variables come back page-absolute.
    ''' Example under INCHES with 1-inch margins: UY 1 becomes 2 and is drawn at 200 printer units.
    ''' </summary>
    Public Sub SolidBox(Optional ByRef UY As Single = Nothing, Optional ByRef UX As Single = Nothing, Optional ByRef LY As Single = Nothing, Optional ByRef LX As Single = Nothing,  Optional ByRef DrawWidth As Single = Nothing, Optional ByRef LineColor As Integer = Nothing, Optional ByRef FillColor As Integer = Nothing, Optional ByRef FillStyle As Integer = Nothing)
        Dim NFillflag As Boolean = False
        If m_Abort Then Exit Sub
        If IsNothing(UY) Then
            UY = ToUnits(m_C.Y)
        Else
                UY = UY + ToUnits(m_TMargin)
        End If

        If IsNothing(UX) Then
            UX = ToUnits(m_C.X)
        Else
            UX = UX + ToUnits(m_LMargin)
        End If

        If IsNothing(LY) Then
            LY = ToUnits(m_C.Y)
        Else
            LY = LY + ToUnits(m_TMargin)
        End If

        If IsNothing(LX) Then
            LX = ToUnits(m_C.X)
        Else
            LX = LX + ToUnits(m_LMargin)
        End If

        If IsNothing(LineColor) Then
            LineColor = ColorTranslator.ToOle(m_fgColor)
        End If
        ' A nonzero FillColor (an OLE value) fills the rectangle and is kept in m_fillColor; 0
        ' means no separate fill, so the rectangle is filled with LineColor instead.
        If FillColor <> 0 Then
            Dim BGColor As Integer = ColorTranslator.ToOle(m_fillColor)
            m_fillColor = ColorTranslator.FromOle(FillColor)
            NFillflag = True
        End If
        Dim backColor As New SolidBrush(ColorTranslator.FromOle(LineColor))

        If NFillflag Then
            Using fillBrush As New SolidBrush(m_fillColor)
                m_gdiPage.FillRectangle(fillBrush, ToPrtUnits(UX), ToPrtUnits(UY), ToPrtUnits(LX - UX), ToPrtUnits(LY - UY))
            End Using
        Else
            m_gdiPage.FillRectangle(backColor, ToPrtUnits(UX), ToPrtUnits(UY), ToPrtUnits(LX - UX), ToPrtUnits(LY - UY))
        End If
        backColor.Dispose()
        ' now set C with new values
        m_C.X = ToPrtUnits(LX)
        m_C.Y = ToPrtUnits(LY)
    End Sub
    ''' <summary>
    ''' Draws an outline box of High by Wide at the cursor through the typed overload. LineWidth
    ''' defaults to one unit when omitted, and Shade gives a yellow interior; the Object arguments
    ''' are converted to Single in that call.
    ''' </summary>
    Public Sub Box(ByRef High As Object, ByRef Wide As Object, Optional ByRef LineWidth As Object = Nothing, Optional ByRef Shade As Boolean = False)
        If m_Abort Then Exit Sub

        If IsNothing(LineWidth) Then LineWidth = 1

        If Shade Then
            Box(High, Wide, LineWidth, fgColor, Color.Yellow)
        Else
            Box(High, Wide, LineWidth, fgColor, Color.Empty)

        End If
        data_set = True
    End Sub
    ''' <summary>
    ''' Draws the four sides as filled bars with LineDraw, each starting from the anchor (the cursor
    ''' on entry), fills the interior inset by LineWidth, and returns the cursor to the anchor.
    ''' Example under INCHES with anchor (100, 100), Wide 2, High 1 and LineWidth 0.05: the right
    ''' bar starts at x 295, the bottom bar at y 195, and the interior is 190 by 90 from (105, 105).
    ''' </summary>
    Public Sub Box(ByVal High As Single, ByVal Wide As Single, ByVal LineWidth As Single, ByVal fg_color As Color, ByVal bg_color As Color)
        Dim bgColor As New SolidBrush(bg_color)
        If m_Abort Then Exit Sub
        If IsNothing(LineWidth) Then LineWidth = 1
        Dim aX, aY As Single, SaveColor As Color
        aX = m_C.X
        aY = m_C.Y

        ' LineDraw paints in m_fgColor when given no colour, so the requested colour is swapped in
        ' for the sides and restored at the end.
        SaveColor = fgColor
        fgColor = fg_color

        ' top
        LineDraw(LineWidth, Wide)

        ' restore the original anchor point;
        m_C.X = aX
        m_C.Y = aY

        ' left
        LineDraw(High, LineWidth)

        ' restore the original anchor point; 
        m_C.X = aX + ToPrtUnits(Wide - LineWidth)
        m_C.Y = aY

        'right
        LineDraw(High, LineWidth)

        'restore the original anchor point;
        m_C.X = aX
        m_C.Y = aY + ToPrtUnits(High - LineWidth)

        'bottom
        LineDraw(LineWidth, Wide)
        m_C.X = aX + ToPrtUnits(LineWidth)
        m_C.Y = aY + ToPrtUnits(LineWidth)

        ' Color.Empty has an ARGB value of 0, so the unshaded call from the other overload skips
        ' the fill.
        If bg_color.ToArgb <> 0 Then
            ' fill in the interior
            m_gdiPage.fillrectangle(bgColor, m_C.X, m_C.y, _
             ToPrtUnits(Wide - LineWidth * 2), ToPrtUnits(High - LineWidth * 2))
        End If
        ' restore the original anchor point;
        m_C.X = aX
        m_C.Y = aY
        bgColor.Dispose()
        fgColor = SaveColor
        data_set = True
    End Sub
    ''' <summary>
    ''' Clamps a printer-unit Y between the top margin and BEdge; CheckXLimits does the same between
    ''' the left margin and REdge, and both cursor movers go through them.
    ''' </summary>
    Private Function CheckYLimits(ByVal Y) As Single
        If Y < m_TMargin Then
            CheckYLimits = m_TMargin
        Else
            If Y > BEdge Then
                CheckYLimits = BEdge
            Else
                CheckYLimits = Y
            End If
        End If
    End Function

    Private Function CheckXLimits(ByVal X) As Single
        If X < m_LMargin Then
            CheckXLimits = m_LMargin
        Else
            If X > REdge Then
                CheckXLimits = REdge
            Else
                CheckXLimits = X
            End If
        End If
    End Function

    ''' <summary>
    ''' Splits off the first line of cString that fits in Width (current units) and returns it,
    ''' leaving the rest in cString. Carriage returns are removed, and only the text before the
    ''' first line feed is considered; the text after it is appended to the remainder. Words are
    ''' added whole as GetToken returns them, and a word wider than Width is cut character by
    ''' character.
    ''' </summary>
    Public Function FitText(ByRef cString As String, ByVal Width As Single, Optional ByVal Mode As JUST_MODE = Nothing) As String
        Dim pos As Short, cLeft As String, cToken As String, cTemp As String, cRest As String, cTry As String

        If m_Abort Then
            FitText = cString
            Exit Function
        End If

        'remove \r
        pos = InStr(cString, vbCr)
        Do While pos > 0
            cString = Left(cString, pos - 1) + Mid(cString, pos + 1)
            pos = InStr(cString, vbCr)
        Loop

        pos = InStr(cString, vbLf)
        cTemp = ""
        If pos > 0 Then
            cTemp = Trim(Mid(cString, pos + 1))
            cString = Left(cString, pos - 1)
        End If

        ' A line narrower than Width is returned whole, with the text after the line feed as the
        ' new remainder.
        If GetTextWid(RTrim(cString)) < Width Then
            FitText = cString
            cString = cTemp
            Exit Function
        End If

        cRest = cString
        cLeft = ""
        ' Greedy fill: each token is appended while the joined text stays within Width, and
        ' cString advances only on success, so the first overflowing token stays in it. For "alpha
        ' beta gamma" with room for "alpha beta " only, the result is "alpha beta " and the
        ' remainder is "gamma".
        Do Until Len(cString) <= 0
            cToken = GetToken(cRest)
            ' A token that is the break character alone ends the line at once and is dropped from
            ' the remainder.
            If cToken = m_BreakChr Then
                cString = cRest
                Exit Do
            End If
            cTry = cLeft + cToken
            If GetTextWid(cTry) <= Width Then
                cLeft = cTry
                cString = cRest
            Else
                Exit Do
            End If
        Loop

        ' When nothing fitted, as when the first word is wider than Width, characters are taken
        ' one at a time until the next would overflow, and the rest becomes the remainder. If even
        ' the first character overflows, the result is empty and cString is unchanged.
        If Len(cLeft) = 0 Then
            cLeft = ""
            For pos = 1 To Len(cString)
                cTry = cLeft + Mid(cString, pos, 1)
                If GetTextWid(cTry) <= Width Then
                    cLeft = cTry
                Else
                    cString = Mid(cString, pos)
                    Exit For
                End If
            Next pos
        End If

        FitText = cLeft
        ' The remainder is joined to the text after the line feed with a space and trimmed, so the
        ' next line loses any leading spaces.
        cString = Trim(cString + " " + cTemp)
    End Function

    ''' <summary>
    ''' Removes and returns the first token of cString. A token ends after the first word-break
    ''' character that follows at least one other character, and keeps that character: "alpha beta"
    ''' yields "alpha " and leaves "beta". A break character at the start is returned alone; further
    ''' in, the text before it is returned and the break character is dropped. With no break at all,
    ''' the whole string is returned and cString becomes empty.
    ''' </summary>
    Public Function GetToken(ByRef cString As String) As String
        Dim nextchar As Char
        GetToken = ""
        ' Each pass also looks at the following character, so the loop stops one short of the end,
        ' and a one-character string is never split.
        For i As Short = 0 To cString.Length - 2
            nextchar = (cString.Substring(i, 1))

            If nextchar = m_BreakChr Then
                If i = 0 Then
                    GetToken = (m_BreakChr)
                    cString = cString.Substring(i + 1)
                    Exit For
                Else
                    GetToken = cString.Substring(0, i)
                    cString = cString.Substring(i + 1)
                    Exit For
                End If
            End If
            nextchar = (cString.Substring(i + 1, 1))
            If m_WordBreaks.IndexOf(nextchar) > -1 Then
                GetToken = cString.Substring(0, i + 2)
                cString = cString.Substring(i + 2)
                Exit For
            End If
        Next

        If Len(GetToken) = 0 Then
            GetToken = cString
            cString = ""
        End If
        Return GetToken
    End Function

    '-----------------------------------------------------------
    Public Sub LineDraw(ByRef High As Single, ByRef Wide As Single, Optional ByRef LineColor As Integer = Nothing, Optional ByRef FillStyle As Integer = Nothing)
        ' Fills a Wide by High rectangle (current units) at the cursor and moves the cursor
        ' diagonally by both sizes, so even a horizontal rule shifts Y; callers such as Box reset
        ' the cursor between calls. A LineColor of 0, the default, means m_fgColor.
        Dim backColor As SolidBrush, sColor As Color
        If m_Abort Then Exit Sub

        If LineColor = 0 Then
            sColor = m_fgColor
        Else
            sColor = ColorTranslator.FromOle(LineColor)
        End If
        backColor = New SolidBrush(sColor)

        m_gdiPage.FillRectangle(backColor, m_C.X, m_C.Y, ToPrtUnits(Wide), ToPrtUnits(High))
        backColor.Dispose()
        m_C.X = m_C.X + ToPrtUnits(Wide)
        m_C.Y = m_C.Y + ToPrtUnits(High)
        data_set = True
    End Sub

    '-----------------------------------------------------------
    Public Sub MoveA(Optional ByRef Y As Single = -99999, Optional ByRef X As Single = -99999)
        ' Moves the cursor to (X, Y) in current units measured from the left and top margins,
        ' clamped to the printable area; -99999 leaves that axis unchanged. MoveR does the same
        ' relative to the current cursor.
        If m_Abort Then Exit Sub
        If Y <> -99999 Then m_C.Y = CheckYLimits(m_TMargin + ToPrtUnits(Y))
        If X <> -99999 Then m_C.X = CheckXLimits(m_LMargin + ToPrtUnits(X))
    End Sub
    '-----------------------------------------------------------
    Public Sub MoveR(Optional ByRef Y As Single = -99999, Optional ByRef X As Single = -99999)
        If m_Abort Then Exit Sub
        If Y <> -99999 Then m_C.Y = CheckYLimits(m_C.Y + ToPrtUnits(Y))
        If X <> -99999 Then m_C.X = CheckXLimits(m_C.X + ToPrtUnits(X))
    End Sub

    '-----------------------------------------------------------
    Public Function SetText(ByRef cText As String, Optional ByRef Mode As JUST_MODE = Nothing, Optional ByVal LM As Single = -1, Optional ByVal RM As Single = -1, Optional ByVal cFont As String = Nothing, Optional ByRef lFontSize As Single = -1, Optional ByRef TrialMode As Boolean = False) As Boolean
        ' Sets as one line the part of cText that fits between LM and RM (current units from the
        ' left margin) and leaves the rest in cText. It returns True while text remains, so a
        ' caller can loop until False. The line is drawn above the cursor's Y, which is then
        ' restored, while X ends just past the text. Font and size arguments apply to this call
        ' only, and TrialMode skips the drawing but still consumes cText.
        Dim OrgFontSize As Single = FontSize
        Dim OrgFont As String = Font()
        Dim xLM As Single
        Dim cLeft As String
        Dim backColor As SolidBrush
        If m_Abort Then Exit Function
        If IsNothing(cText) Then
            Return False
        End If
        backColor = New SolidBrush(fgColor)
        PrintFont.Transparent = True

        If Mode = Nothing Then Mode = JUST_MODE.LEFT
        ' With no LM, LEFT starts at the cursor's current X and the other modes measure from the
        ' left margin; with no RM the right edge is used.
        If LM < 0 Then LM = IIf(Mode = JUST_MODE.LEFT, GetCurrentX, 0)
        If RM < 0 Then RM = ToUnits(REdge - m_LMargin)

        'If the parameter isn't set to a valid value,
        'use the global default.

        If lFontSize < 0 Then lFontSize = FontSize
        If IsNothing(cFont) Then cFont = FontName
        If IsNothing(TrialMode) Then TrialMode = False
        ' The fitting width is the distance between LM and RM in either order: LM 1 and RM 6.5
        ' give 5.5.
        xLM = IIf(RM < LM, LM - RM, RM - LM)
        FontSize = lFontSize
        Font(cFont)
        cLeft = FitText(cText, xLM, Mode)
        If Not (TrialMode) Then
            Dim ssY As Single = m_C.Y
            Dim wid As Single

            ' Moving up one line height puts the text's top above the cursor, so the cursor's Y
            ' marks the line's bottom. MoveR clamps at the top margin, so a line set less than a
            ' line height below it starts at the margin.
            MoveR(-TextHeight(cLeft))
            Select Case Mode
                Case TypesetDocument.JUST_MODE.LEFT
                    wid = GetTextWid(LTrim(cLeft))
                    MoveA(-99999, LM)
                    xLM = (m_C.X)
                    m_gdiPage.DrawString(cLeft.Trim(), PrintFont.Font, backColor, m_C.X, m_C.Y)
                Case TypesetDocument.JUST_MODE.CENTER
                    wid = GetTextWid(RTrim(cLeft))
                    ' The \ operator converts its operands to whole numbers before dividing, so
                    ' the centring offset snaps to whole units: LM 0, RM 6.5 and a width of 2.3
                    ' give 4.2, then 4 \ 2 = 2.
                    MoveA(-99999, LM + (RM - LM - wid) \ 2)
                    xLM = (m_C.X)
                    m_gdiPage.DrawString(RTrim(cLeft), PrintFont.Font, backColor, m_C.X, m_C.Y)
                Case TypesetDocument.JUST_MODE.RIGHT
                    wid = GetTextWid(RTrim(cLeft))
                    MoveA(-99999, RM - wid)
                    xLM = (m_C.X)
                    m_gdiPage.DrawString(RTrim(cLeft), PrintFont.Font, backColor, m_C.X, m_C.Y)
                ' NONE aligns to RM like RIGHT, but measures and draws the text untrimmed.
                Case TypesetDocument.JUST_MODE.NONE
                    wid = GetTextWid(cLeft)
                    MoveA(-99999, RM - wid)
                    xLM = (m_C.X)
                    m_gdiPage.DrawString(cLeft, PrintFont.Font, backColor, m_C.X, m_C.Y)
            End Select
            ' Y returns to where it was before the line, while X is left just after the drawn
            ' text, in printer units.
            m_C.Y = ssY
            m_C.X = xLM + ToPrtUnits(wid)
            data_set = True
        End If
        backColor.Dispose()
        Font(OrgFont)
        PrintFont.Size = OrgFontSize
        ' The return value only tells whether non-blank text is left in cText.
        Return (IIf(Len(Trim(cText)) > 0, True, False))
    End Function

    '-----------------------------------------------------------
    Public Function GetTextWid(ByRef cText As String) As Single
        ' Measures in printer units with a layout width of 32767 so the text is not wrapped, and
        ' returns the width in current units; it needs the page Graphics.
        Dim textSize As New SizeF
        textSize = m_gdiPage.MeasureString(cText, PrintFont.Font, 32767)
        Return ToUnits(textSize.Width)
    End Function

    '-----------------------------------------------------------
    Public Sub EndDoc()
        ' Ends the job after the current page by clearing HasMorePages on the captured page event,
        ' so it needs a page in progress.
        data_set = False
        m_PrintPageEventArgs.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Given a name, sets the family for later text (an unknown name throws here). Returns the
    ''' family name, or the built font's name when no family has been set. SetText uses it to save
    ''' and restore the font.
    ''' </summary>
    Public Function Font(Optional ByRef NewFont As String = Nothing) As String
        If m_Abort Then Exit Function

        If Not IsNothing(NewFont) Then
            PrintFont.Family = New FontFamily(NewFont)
        End If
        If IsNothing(PrintFont.Family) Then Return PrintFont.Font.Name
        Return PrintFont.Family.Name
    End Function

    ''' <summary>
    ''' True once something on the current page has been drawn by LineDraw, either Box overload or a
    ''' non-trial SetText; SolidBox and DrawImage do not set it, and OnPrintPage clears it.
    ''' </summary>
    Public Function WasDataSet() As Boolean
        WasDataSet = data_set
    End Function

    ''' <summary>
    ''' Prepares each page before raising PrintPage: it captures the event and its Graphics for the
    ''' drawing calls, reloads the margins from MarginBounds, and sets the right and bottom edges.
    ''' The cursor stays where the previous page left it, so a handler should place it, for example
    ''' with MoveA, before drawing.
    ''' </summary>
    Protected Overloads Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim thisPageSettings As PageSettings
        m_PrintPageEventArgs = e
        data_set = False
        m_gdiPage = e.Graphics
        m_LMargin = e.MarginBounds.Left
        m_TMargin = e.MarginBounds.Top
        ' Right and bottom margins are taken as distances from the page edges: on an 850-wide page
        ' with MarginBounds.Right at 750 this gives 100, and REdge below comes back to 750.
        m_RMargin = e.PageBounds.Width - e.MarginBounds.Right
        m_BMargin = e.PageBounds.Height - e.MarginBounds.Bottom
        m_PageBounds = e.PageBounds
        m_PageSettngs = e.PageSettings

        thisPageSettings = New PageSettings
        thisPageSettings.Landscape() = m_Landscape
        thisPageSettings.PaperSize() = New PaperSize(0, CInt(m_PageWidth), CInt(m_PageHeight))
        m_PageSettngs = thisPageSettings
        ' While aborted, the page is returned without raising PrintPage and without being counted.
        If m_Abort Then Exit Sub
        Page = Page + 1
        If PagesSet > 0 Then
            m_PagesSpooled = m_PagesSpooled + 1

            ' m_PagesSpooled starts counting from the second page and restarts at 0 after passing
            ' SpoolCnt.
            If m_PagesSpooled > m_SpoolCnt Then m_PagesSpooled = 0
        End If
        REdge = e.PageBounds.Width - m_RMargin
        BEdge = e.PageBounds.Height - m_BMargin
        PagesSet = PagesSet + 1
        ' Raises PrintPage, where the caller's handler draws this page with the members above.
        MyBase.OnPrintPage(e)

    End Sub
    ''' <summary>
    ''' Draws img with its top-left at (x, y) in current units measured from the page corner, not
    ''' the margins; omitted coordinates take the cursor. An omitted size uses the image's pixel
    ''' count as a length in current units, so 200 pixels becomes 2 inches under CENTIINCHS. On
    ''' success the cursor moves diagonally by the size; any exception returns False and leaves the
    ''' cursor where it was.
    ''' </summary>
    Public Function DrawImage(ByVal img As Image, Optional x As Single = -1, Optional y As Single = -1, Optional x_size As Single = -1, Optional y_size As Single = -1) As Boolean
        Try
            If x < 0 Then x = ToUnits(m_C.X)
            If y < 0 Then y = ToUnits(m_C.Y)
            If x_size < 0 Then x_size = img.Width
            If y_size < 0 Then y_size = img.Height
            m_gdiPage.DrawImage(img, ToPrtUnits(x), ToPrtUnits(y), ToPrtUnits(x_size), ToPrtUnits(y_size))
        Catch ex As Exception
            Return False
        End Try
        m_C.X += ToPrtUnits(x_size)
        m_C.Y += ToPrtUnits(y_size)
        Return True
    End Function
    ''' <summary>
    ''' Loads the image from the file for a single draw and disposes it afterwards; a failure to
    ''' load or draw returns False.
    ''' </summary>
    Public Function DrawImage(ByVal filename As String, Optional x As Single = -1, Optional y As Single = -1, Optional x_size As Single = -1, Optional y_size As Single = -1) As Boolean
        Try
            Using fileImage As Image = Image.FromFile(filename)
                If Not DrawImage(fileImage, x, y, x_size, y_size) Then Return False
            End Using
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Class
