''' <summary>
''' Every member is a shared global that lives for the whole run. The GDI+ pens, brushes and fonts
''' are built once, on first use of any member, and are never disposed here. Disposing one, or
''' changing its width, colour or dash style, affects every caller that draws with it.
''' </summary>
Public Module GlobalWritePrint
    ''' <summary>
    ''' The array holds 101 slots, indexed 0 to 100, because Visual Basic array bounds give the
    ''' upper index rather than the count.
    ''' </summary>
    Public MyArray(100) As String

    ''' <summary>
    ''' These counters start at zero only once, when the module initialises. Any later reset is left
    ''' to the code that uses them.
    ''' </summary>
    Public count3 As Integer = 0
    Public count4 As Integer = 0
    ''' <summary>
    ''' Row and Col each have four slots, indexed 0 to 3.
    ''' </summary>
    Public Row(3) As Integer
    Public Col(3) As Integer
    Public Counter As Integer 'räknare för valda noder
    Public Pages As Integer
    Public stringSize As SizeF ' tavla textstorlek
    ''' <summary>
    ''' OrigoX and OrigoY are plain Singles that start at 0 until something assigns them.
    ''' </summary>
    Public OrigoX As Single
    Public OrigoY As Single
    Public dx4 As Integer
    Public dx12 As Integer

    ''' <summary>
    ''' FontSize starts at 0.
    ''' </summary>
    Public FontSize As Integer

    ''' <summary>
    ''' A4 is a structure, so assigning it to another variable copies its numbers. Its Col4 and
    ''' Col12 arrays stay shared by reference, and they are Nothing until someone creates them.
    ''' </summary>
    Public A4 As sPrint

    ''' <summary>
    ''' These are custom .NET numeric format strings. The "#" drops nothing before the point and the
    ''' zeros fix the decimals, so Format(3.14159, Dec2) gives "3.14" and Format(0.5, Dec2) gives
    ''' "0.50".
    ''' </summary>
    Public Const Dec0 As String = "#0"
    Public Const Dec1 As String = "#0.0"
    Public Const Dec2 As String = "#0.00"
    Public Const Dec3 As String = "#0.000"
    Public Const Dec4 As String = "#0.0000"

    ''' <summary>
    ''' Scientific formats keep the set number of decimals on the mantissa and always print the
    ''' exponent sign. Format(12345, Exp2) gives "1.23E+4", and Format(0.00012, Exp1) gives
    ''' "1.2E-4".
    ''' </summary>
    Public Const Exp0 As String = "0E+0"
    Public Const Exp1 As String = "0.0E+0"
    Public Const Exp2 As String = "0.00E+0"
    Public Const Exp3 As String = "0.000E+0"

    ''' <summary>
    ''' Each unit label starts with a space, so it can be joined straight after a formatted number.
    ''' Format(12.5, Dec1) &amp; kN gives "12.5 kN".
    ''' </summary>
    Public Const mm As String = " mm"
    Public Const mm2 As String = " mm2"
    Public Const mm3 As String = " mm3"
    Public Const mm4 As String = " mm4"
    Public Const mm6 As String = " mm6"
    Public Const kg_m As String = " kg/m"
    Public Const kN As String = " kN"
    Public Const kNm As String = " kNm"
    Public Const mpa As String = " MPa"

    ''' <summary>
    ''' Each member holds a character code meant for ChrW, for example ChrW(SubScript.n2), for
    ''' building labels in a single string without a separate font or offset.
    ''' </summary>
    Public Enum SubScript '& H2080
        n0 = &H2080
        n1 = &H2081
        n2 = &H2082
        n3 = &H2083
        n4 = &H2084
        n5 = &H2085
        n6 = &H2086
        n7 = &H2087
        n8 = &H2088
        n9 = &H2089
        Plus = &H208A
        Minus = &H208B
        Equal = &H208C
        ''' <summary>
        ''' comma, y, E and d lie outside the &amp;H2080 run that holds the other members. A caller
        ''' that maps a character by adding an offset to n0 won't reach them and must use the member
        ''' itself.
        ''' </summary>
        comma = &H2C
        LeftParenthesis = &H208D
        RightParenthesis = &H208E
        y = &H79
        E = &H45
        d = &H64
    End Enum

    ''' <summary>
    ''' Superscript codes are not one contiguous run. n1, n2 and n3 sit apart from n0 and n4 to n9,
    ''' so a digit can't be turned into its code by adding it to n0. Look up the member instead.
    ''' </summary>
    Public Enum SuperScript
        n0 = &H2070
        n1 = &HB9
        n2 = &HB2
        n3 = &HB3
        n4 = &H2074
        n5 = &H2075
        n6 = &H2076
        n7 = &H2077
        n8 = &H2078
        n9 = &H2079
        Plus = &H207A
        Minus = &H207B
        Equal = &H207C
        LeftParenthesis = &H207D
        RightParenthesis = &H207E
    End Enum

    ''' <summary>
    ''' The values are character codes for ChrW, as with Sig, Tau and beta further down.
    ''' </summary>
    Public Enum Greek
        alfa = &H3B1
        beta = &H3B2
        gamma = &H3B3
        delta = &H3B4
        epsilon = &H3B5
        eta = &H3B7
        ''' <summary>
        ''' Equal holds the same code as SubScript.Equal.
        ''' </summary>
        Equal = &H208C
        psi = &H3A8
        sigma = &H3C3
        tau = &H3C4
        ''' <summary>
        ''' sqrt, sum, greater and smaller are mathematical symbols, not Greek letters. They are
        ''' grouped here so that formula text can come from one enum.
        ''' </summary>
        sqrt = &H221A
        sum = &H2211
        greater = &H2265
        smaller = &H2264
    End Enum

    ''' <summary>
    ''' Sizes are in points, the Font constructor's default unit. A family name that isn't installed
    ''' makes the constructor fall back to a default family rather than throw.
    ''' </summary>
    Public formFont100 As New Font("Arial", 8, FontStyle.Regular)
    ''' <summary>
    ''' formFont is Nothing until assigned. Drawing text with it before that raises an error.
    ''' </summary>
    Public formFont As Font


    Public formfont125 As New Font("Arial", 8, FontStyle.Regular)

    Public Font_AU10 As New Font("Arial Unicode MS", 10, FontStyle.Regular)

    ''' <summary>
    ''' The naming pattern is a letter for the family, then the size, then u for underline, b for
    ''' bold or bu for both. The size and style arguments on each line are what actually apply.
    ''' </summary>
    Public Font_T6 As New Font("Times New Roman", 6, FontStyle.Regular)
    Public Font_T8 As New Font("Times New Roman", 8, FontStyle.Regular)
    Public Font_T8u As New Font("Times New Roman", 8, FontStyle.Underline)
    Public Font_T8b As New Font("Times New Roman", 8, FontStyle.Bold)

    Public Font_T9 As New Font("Times New Roman", 9, FontStyle.Regular)
    Public Font_T9u As New Font("Times New Roman", 9, FontStyle.Underline)
    Public Font_T9b As New Font("Times New Roman", 9, FontStyle.Bold)

    Public Font_T10 As New Font("Times New Roman", 10, FontStyle.Regular)
    Public Font_T10b As New Font("Times New Roman", 10, FontStyle.Bold)
    Public Font_T10u As New Font("Times New Roman", 10, FontStyle.Underline)

    Public Font_T12 As New Font("Times New Roman", 12, FontStyle.Regular)

    Public Font_A6 As New Font("Arial", 6, FontStyle.Regular)

    Public Font_A7 As New Font("Arial", 7, FontStyle.Regular)
    Public Font_A7b As New Font("Arial", 7, FontStyle.Bold)
    Public Font_A7u As New Font("Arial", 7, FontStyle.Underline)
    Public Font_A7bu As New Font("Arial", 7, FontStyle.Bold Or FontStyle.Underline)

    Public Font_A8 As New Font("Arial", 8, FontStyle.Regular)
    Public Font_A8u As New Font("Arial", 8, FontStyle.Underline)
    Public Font_A8b As New Font("Arial", 8, FontStyle.Bold)
    Public Font_A8bu As New Font("Arial", 8, FontStyle.Bold Or FontStyle.Underline)

    Public Font_A9 As New Font("Arial", 9, FontStyle.Regular)
    Public Font_A9b As New Font("Arial", 9, FontStyle.Bold)
    Public Font_A9u As New Font("Arial", 9, FontStyle.Underline)
    Public Font_A9bu As New Font("Arial", 9, FontStyle.Bold Or FontStyle.Underline)

    Public Font_A10 As New Font("Arial", 10, FontStyle.Regular)
    Public Font_A10u As New Font("Arial", 9, FontStyle.Underline)
    Public Font_A10b As New Font("Arial", 9, FontStyle.Bold)
    Public Font_A10bu As New Font("Arial", 9, FontStyle.Bold Or FontStyle.Underline)

    Public Font_A12 As New Font("Arial", 12, FontStyle.Regular)
    Public Font_A12b As New Font("Arial", 12, FontStyle.Bold)
    Public Font_A12bu As New Font("Arial", 12, FontStyle.Bold Or FontStyle.Underline)

    Public Font_A14 As New Font("Arial", 14, FontStyle.Regular)
    Public Font_A14b As New Font("Arial", 14, FontStyle.Bold)
    Public Font_A14bu As New Font("Arial", 14, FontStyle.Bold Or FontStyle.Underline)

    ''' <summary>
    ''' This is a monospaced family, useful where columns of figures in printed tables must line up
    ''' by character count.
    ''' </summary>
    Public Font_C6 As New Font("Consolas", 6, FontStyle.Regular)

    Public Font_C8 As New Font("Consolas", 8, FontStyle.Regular)
    Public Font_C9 As New Font("Consolas", 9, FontStyle.Regular)

    Public Font_C8u As New Font("Consolas", 8, FontStyle.Underline)
    Public Font_C8b As New Font("Consolas", 8, FontStyle.Bold)
    Public Font_C8bu As New Font("Consolas", 8, FontStyle.Bold Or FontStyle.Underline)


    Public Font_C9u As New Font("Consolas", 9, FontStyle.Underline)
    Public Font_C9b As New Font("Consolas", 9, FontStyle.Bold)
    Public Font_C9bu As New Font("Consolas", 9, FontStyle.Bold Or FontStyle.Underline)

    Public Font_V8 As New Font("Verdana", 8, FontStyle.Regular)
    Public Font_V9 As New Font("Verdana", 9, FontStyle.Regular)

    ''' <summary>
    ''' These are ready-made Char values with the same codes as Greek.sigma, Greek.tau and
    ''' Greek.beta. They are fields, not constants, so an assignment anywhere changes them for every
    ''' later label.
    ''' </summary>
    Public Sig As Char = ChrW(&H3C3) 'sigmaChar
    Public Tau As Char = ChrW(&H3C4) 'Tau
    Public beta As Char = ChrW(&H3B2) 'beta

    '--------------------------------------------
    Public FramePen As New Pen(Color.Black, 2)
    ''' <summary>
    ''' A Pen width is in world units of the Graphics it draws on, so any scale transform in a
    ''' drawing also scales these widths.
    ''' </summary>
    Public ZbeamPen As New Pen(Color.Black, 1)
    Public SheetPen As New Pen(Color.DarkSalmon, 0)
    ''' <summary>
    ''' A width of 0 makes GDI+ draw a line one device pixel wide whatever the transform. That keeps
    ''' outlines thin when a drawing is zoomed or printed.
    ''' </summary>
    Public BlackPen0 As New Pen(Color.Black, 0)
    Public BlackPen1 As New Pen(Color.Black, 1)
    Public BlackPen2 As New Pen(Color.Black, 2)
    Public BlackPen3 As New Pen(Color.Black, 3)
    Public RedPen As New Pen(Color.Crimson, 0)
    Public RedPen1 As New Pen(Color.Crimson, 1)
    Public RedPen2 As New Pen(Color.Crimson, 2)
    ''' <summary>
    ''' RedPen5 and GreenPen5 use Color.Red and Color.Green, not Crimson and LimeGreen like the
    ''' thinner red and green pens above.
    ''' </summary>
    Public RedPen5 As New Pen(Color.Red, 5)
    Public GreenPen As New Pen(Color.LimeGreen, 0)
    Public GreenPen2 As New Pen(Color.LimeGreen, 2)
    Public GreenPen5 As New Pen(Color.Green, 5)

    Public BluePen As New Pen(Color.DodgerBlue, 0)
    Public BluePen2 As New Pen(Color.DodgerBlue, 2)
    Public YellowPen As New Pen(Color.Gold, 0)
    Public YellowPen2 As New Pen(Color.Gold, 2)

    ''' <summary>
    ''' As built here, the three pens are identical plain 1-wide black pens. Any arrowheads or caps
    ''' they show come from properties set on the shared instances after creation.
    ''' </summary>
    Public DimPen As New Pen(Color.Black, 1)
    Public DimPenS As New Pen(Color.Black, 1)
    Public DimPenE As New Pen(Color.Black, 1)
    Public stressPenEred As New Pen(Color.Red, 1)
    Public stressPenEblack As New Pen(Color.Black, 1)

    ''' <summary>
    ''' All of these are created as solid lines, since only colour and width are passed. A dash or
    ''' dot pattern appears only once DashStyle is set on the shared pen, and that setting then
    ''' holds for every later user.
    ''' </summary>
    Public DashPen1 As New Pen(Color.Black, 1)
    Public DashPen2 As New Pen(Color.Black, 2)
    Public DashDotPen As New Pen(Color.Black, 1)
    Public DashDotPenRed As New Pen(Color.Red, 1)
    Public DashDotPenRed2 As New Pen(Color.Red, 2)
    Public DashDotDotPen As New Pen(Color.Black, 1)
    Public DashPenRed As New Pen(Color.Red, 1)
    Public DotPen1 As New Pen(Color.Black, 1)
    Public DotPen2 As New Pen(Color.Black, 2)

    ''' <summary>
    ''' Width 0 keeps this one pixel wide at any zoom, like the other zero-width pens.
    ''' </summary>
    Public YieldPen As New Pen(Color.Red, 0)

    Public FlangePen As New Pen(Color.Black, 3)

    Public ArrowPen As New Pen(Color.Black, 0)
    Public ForcePen As New Pen(Color.Red, 0)
    '-------------------------------------------------
    Public PlatePen As New Pen(Color.Black)
    Public SupportPen0 As New Pen(Color.Black, 2)
    Public SupportPen1 As New Pen(Color.Black, 2)
    Public LightBluePen As New Pen(Color.LightBlue, 0)
    Public LightRedPen As New Pen(Color.LightGoldenrodYellow, 0)
    ''' <summary>
    ''' At width 65 in world units, the line's thickness depends heavily on the page scale in force
    ''' when it is drawn.
    ''' </summary>
    Public SlingPen As New Pen(Color.Red, 65)

    ''' <summary>
    ''' With no type given, this is an Object holding a boxed Color. It needs a conversion wherever
    ''' a Color is strictly required.
    ''' </summary>
    Public vbLightGrey = Color.LightGray

    '-----Colors og BeamShapes in 2D -------------------------------------------------

    Public SteelBeamColor As New SolidBrush(Color.SteelBlue)
    ''' <summary>
    ''' These solid brushes and hatch brushes fill cross-sections, plates and welds. Brushes that
    ''' share a colour, such as the three LightGray fills, are still separate objects, so changing
    ''' one leaves the others alone.
    ''' </summary>
    Public WoodBeamColor As New SolidBrush(Color.Peru)

    Public ConcreteBeamColor As New SolidBrush(Color.LightGray)
    Public PlateHatch As New SolidBrush(Color.LightGray)

    ''' <summary>
    ''' The constructor order is hatch style, foreground line colour, then background colour.
    ''' Horizontal red lines on white distinguish one stress direction from the vertical green lines
    ''' of the next brush.
    ''' </summary>
    Public SigXHatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Horizontal, Color.Red, Color.White)
    Public SigYHatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Green, Color.White)


    Public PlateHatch1 As New SolidBrush(Color.DarkSeaGreen)
    Public PlateHatch2 As New SolidBrush(Color.Khaki)

    Public ProfWeldHatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Black, Color.DarkSeaGreen)
    Public WeldHatch As New SolidBrush(Color.LightGray)
    Public WeldHatch01 As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Red, Color.White)
    Public WeldHatch02 As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Horizontal, Color.Red, Color.White)


    Public EdgeBeamPen As New Pen(Color.DarkSalmon, 0)
    Public EdgeBeamHatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent25, Color.Red, Color.Khaki)

    ''' <summary>
    ''' The transparent background means only the black hatch lines are painted. A fill drawn
    ''' earlier in the same area stays visible between them.
    ''' </summary>
    Public BackDiagonal As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Black, Color.Transparent)
    Public Horizontal As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Horizontal, Color.Black, Color.Transparent)

    Public Prof100Color As New SolidBrush(Color.Aquamarine)
    Public Prof100Hatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Red, Color.Aquamarine)

    Public Prof200Color As New SolidBrush(Color.Khaki)
    Public Prof200Hatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Red, Color.Khaki)

    Public Prof300Color As New SolidBrush(Color.GreenYellow)
    Public Prof300Hatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Red, Color.GreenYellow)

    ''' <summary>
    ''' Prof300, Prof400 and Prof500 use the same solid colour. Only the hatches tell them apart,
    ''' and Prof500's hatch uses a different style from the other two.
    ''' </summary>
    Public Prof400Color As New SolidBrush(Color.GreenYellow)
    Public Prof400Hatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Red, Color.GreenYellow)

    Public Prof500Color As New SolidBrush(Color.GreenYellow)
    Public Prof500Hatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent25, Color.Red, Color.GreenYellow)

    Public Prof600Color As New SolidBrush(Color.Peru)

    Public Prof600Hatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightUpwardDiagonal, Color.Moccasin, Color.Peru)
    Public WindHatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightVertical, Color.Black, Color.LightBlue)
    Public Prof700Color As New SolidBrush(Color.LightGray)

    Public Prof700Hatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent10, Color.Black, Color.LightGray)

    Public RedHatch As New SolidBrush(Color.Red)
    Public BrownHatch As New SolidBrush(Color.Brown)
    Public GreenHatch As New SolidBrush(Color.LimeGreen)
    Public WhiteHatch As New SolidBrush(Color.White)
    Public YellowHatch As New SolidBrush(Color.Yellow)
    Public BlueHatch As New SolidBrush(Color.RoyalBlue)
    Public zBeamBeamColor As New SolidBrush(Color.Lime)
    Public SheetBeamColor As New SolidBrush(Color.SteelBlue)

    Public SheetHatch0 As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Horizontal, Color.LightGray, Color.Beige)
    Public SheetHatch1 As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.LightGray, Color.Beige)

    ''' <summary>
    ''' An alpha of 128 out of 255 makes this gray about half transparent, so overlapping sheeting
    ''' areas drawn with it show as darker where they stack.
    ''' </summary>
    Public DoubleSheetingBrush As New SolidBrush(Color.FromArgb(128, 192, 192, 192))

    Public ProfOtherHatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Red, Color.DeepSkyBlue)

    Public ColorBup As New SolidBrush(Color.GreenYellow)
    Public ColorConc As New SolidBrush(Color.DimGray)
    Public ColorTimb As New SolidBrush(Color.Peru)
    Public ColorStiffPl As New SolidBrush(Color.DeepSkyBlue)

    ''' <summary>
    ''' ColorTranslator.FromHtml parses "#RRGGBB" into an opaque Color once, at module start. The
    ''' brush names don't describe the colours these strings give.
    ''' </summary>
    Public BlueBrush3 As SolidBrush = New SolidBrush(ColorTranslator.FromHtml("#E7C331"))
    Public BlueBrush4 As SolidBrush = New SolidBrush(ColorTranslator.FromHtml("#07889B"))
    Public Redbrush As New SolidBrush(Color.Crimson)
    Public Greenbrush As New SolidBrush(Color.LimeGreen)
    Public Bluebrush As New SolidBrush(Color.DodgerBlue)
    Public BluebrushDark As New SolidBrush(Color.DarkBlue)
    Public Yellowbrush As New SolidBrush(Color.Gold)
    Public Blackbrush As New SolidBrush(Color.Black)
    Public DarkGraybrush As New SolidBrush(Color.DarkGray)
    Public LightGray As New SolidBrush(Color.LightGray)
    Public Supportbrush As New SolidBrush(Color.ForestGreen)
    Public StiffBrush As New SolidBrush(Color.LightBlue)
    Public BracketBrush As New SolidBrush(Color.Khaki)

    ''' <summary>
    ''' The load hatches pair black lines with a coloured background, so loads remain
    ''' distinguishable when printed in monochrome.
    ''' </summary>
    Public TrapetsloadHatch As Drawing2D.HatchBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Black, Color.LightGreen)
    Public UniformloadHatch As Drawing2D.HatchBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightVertical, Color.Black, Color.Gold)

    ''' <summary>
    ''' The moment, shear and deflection diagrams share the vertical hatch style and differ only by
    ''' background colour.
    ''' </summary>
    Public MomentHatch As Drawing2D.HatchBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Black, ColorTranslator.FromHtml("#009DE0"))
    Public ShearHatch As Drawing2D.HatchBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Black, ColorTranslator.FromHtml("#2CAF50"))
    Public DeflectionHatch As Drawing2D.HatchBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Black, ColorTranslator.FromHtml("#F58B09"))


    Public LightBluebrush As New SolidBrush(Color.LightBlue)
    Public LightGraybrush As New SolidBrush(Color.LightGray)
    Public Tomatobrush As New SolidBrush(Color.Tomato)
    Public Turqbrush As New SolidBrush(Color.Turquoise)
    Public Goldbrush As New SolidBrush(Color.Gold)
    Public Graybrush As New SolidBrush(Color.Gray)
    Public Whitebrush As New SolidBrush(Color.White)
    Public SlingBrush As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.WideUpwardDiagonal, Color.Gray, Color.LightGray)
    Public SlingBrush2 As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Trellis, Color.Gray, Color.LightGray)
    Public ProfHatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Red, Color.Yellow)
    Public ProfBupHatch As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, Color.Blue, Color.LightGreen)

    ''' <summary>
    ''' Like vbLightGrey, this untyped field holds a boxed Color as an Object.
    ''' </summary>
    Public StruProgColor = Color.Chocolate

    ''' <summary>
    ''' This structure is a page layout record for printed reports. The integer fields are margins
    ''' and sizes, and the Single fields are running positions, which may take fractional steps when
    ''' rows of different heights are added.
    ''' </summary>
    Public Structure sPrint
        Public LeftMargin As Integer
        Public RightMargin As Integer
        Public TopMargin As Integer
        Public BottomMargin As Integer
        Public width As Integer
        Public height As Integer
        Public printHeight As Integer
        ''' <summary>
        ''' Row is a Single while nRow is an Integer, so a position built up from RowHeight values
        ''' keeps fractions that an integer row count would lose.
        ''' </summary>
        Public Row As Single
        Public nRow As Integer
        Public Rowleft As Integer
        Public RowHeight As Single
        Public RowHeight_A8 As Single
        Public RowHeight_A10 As Single
        Public RowHeight_A14 As Single

        Public Pic1Row As Single
        Public Pic1Col As Single
        Public Pic1W As Integer
        Public Pic1H As Integer

        Public Pic2Row As Single
        Public Pic2Col As Single

        Public Tab1W As Integer
        Public Tab1H As Integer
        Public Tab1Row As Single
        Public Tab1Col As Single

        Public Tab2W As Single
        Public Tab2H As Single
        Public Tab2Row As Integer
        Public Tab2Col As Integer

        Public gx As Single
        Public gy As Single
        ''' <summary>
        ''' These arrays are declared without bounds and are Nothing until ReDim or assignment gives
        ''' them elements. Indexing them before that throws.
        ''' </summary>
        Public Col4() As Integer
        Public Col12() As Integer

    End Structure

    ''' <summary>
    ''' This structure holds one text item with Single position and offset fields alongside an
    ''' integer Rectangle. Rounding between the two is left to whoever fills it.
    ''' </summary>
    Public Structure smText
        Public x As Single
        Public y As Single
        Public dx As Single
        Public dy As Single
        ''' <summary>
        ''' Rectangle uses Integer coordinates, unlike the Single x, y, dx and dy above.
        ''' </summary>
        Public rect As Rectangle
        Public text As String

    End Structure

End Module
