Option Strict Off
Option Explicit On

''' <summary>
''' Program-wide state shared by the screens and modules.
''' </summary>
Module modGlobals
    ''' <summary>
    ''' Set by StartSettings to the program's startup folder; the licence file, the Data folder and
    ''' the Styles drawing folders are all found under it.
    ''' </summary>
    Friend gsSystemPath As String = ""
    ''' <summary>
    ''' Connection string "Data Source=" plus the Grading.db path, built in StartSettings; every
    ''' SqlCe connection and adapter in the size range and style modules opens it anew.
    ''' </summary>
    Friend gsGradingData As String = ""
    ''' <summary>
    ''' Holds a form's My.Forms property name: ShowForm opens the form it names, and
    ''' LoadSizeRangesComboBox fills frmCreateMGRTable's combo when it is "frmCreateMGRTable" and
    ''' frmCreateCGRTable's for any other value.
    ''' </summary>
    Friend gsFormFlag As String = ""
    ''' <summary>
    ''' GetPatternFilePath sets it to Styles\Graded\ for pattern type 4 and Styles\Patterns\
    ''' otherwise, in both cases ending with a backslash so a file name can be appended directly.
    ''' </summary>
    Friend gsFilePath As String = ""
    Friend gsFileExt As String = ".las"
    Friend gsSaveFile As String = ""
    Friend gsFindSize As String = ""
    Friend gsInputBox As String = ""
    Friend gsInputBoxLabel As String = ""

    Friend gbRetailMode As Boolean
    Friend gbReleaseMode As Boolean
    Friend gbInternetConnection As Boolean
    Friend gbCommaSep As Boolean
    Friend gbCopyTableFlag As Boolean
    Friend gbConstPoints As Boolean
    Friend gbShowDocker As Boolean
    Friend gbSelectFlag As Boolean
    Friend gbUseLineTypes As Boolean
    Friend gbStart As Boolean
    Friend gbAttach As Boolean
    Friend gbGrade As Boolean
    Friend gbSkip As Boolean
    Friend gbSave As Boolean
    Friend gbLabels As Boolean
    Friend gbNext As Boolean
    Friend gbChange As Boolean

    ''' <summary>
    ''' The CAD control that the point grade tools select, erase and rotate through; those tools use
    ''' it without checking for Nothing.
    ''' </summary>
    Friend gActiveCAD As CADEngine.NET.CADControl
    Friend gdpP0 As Point2d
    Friend gdpP1 As Point2d
    Friend gdRAngle As Double
    Friend gdSizeIncrements() As Double
    Friend gdXCoor(19) As Double
    Friend gdYCoor(19) As Double
    ''' <summary>
    ''' XCoor/YCoor hold the size's offset from the base size for each block point 0-19, as filled
    ''' by GetGarmentType; GetBlockPoints never sets points 0 and 19, so their offsets stay 0 and
    ''' pieces tied to them do not move.
    ''' </summary>
    Friend XCoor(19) As Double
    Friend YCoor(19) As Double
    Friend BaseValues() As Double
    Friend ClientValues() As Double

    Friend giClickCount As Integer
    Friend giEditPieceNum As Integer
    Friend giEditSizeLayer As Integer
    Friend giEntityCount As Integer
    Friend giNumPoints As Integer
    Friend giNumTextObjects As Integer
    Friend giPieceCounter As Integer
    Friend giPieceIndexDeleted As Integer
    Friend giPointCounter As Integer
    Friend giPrevPieceNum As Integer
    Friend giRuleTableType As Integer
    Friend giSelectedHandle As Long
    Friend giSizeCounter As Integer
    Friend giStartFlag As Integer
    Friend giUndoLevel As Integer

    Friend glClickCount As Long
    Friend glCurrUserTool As Long
    Friend glPrevUserTool As Long
    Friend glCurrZoomTool As Long
    Friend glPrevUndoTool(25) As Long
    Friend glToolID As Long
    Friend glEHandle As Long
    Friend glEHandle0 As Long
    Friend glEntityType As Long
    Friend glEWidth As Long
    Friend glTempHandle() As Long
    Friend glTempEHandles() As Long
    Friend gTempEHandles() As Long

    ' CustomBox button sets and answers
    Friend Const gOKCancel As Integer = 4
    Friend Const gCancel As Integer = 3

    ' XData slot of the piece code
    Friend Const gXData_PatternType As Integer = 0

    Friend Enum eMsgType
        eOkayOnly = 1
        eYesNo = 2
        eYesNoCancel = 3
    End Enum

    Friend Enum enGradeMethod
        MGR = 1
        CGR = 2
        PGR = 3
    End Enum

    ''' <summary>
    ''' Same three values as enGradeMethod, so a value keeps its meaning when cast between the two.
    ''' </summary>
    Friend Enum GradeMethod
        eMGR = 1
        eCGR = 2
        ePGR = 3
    End Enum

    Friend Enum Units
        Inches = 0
        Metric = 1
    End Enum

    Friend Enum XDataIndex
        ID = 0
        RuleDescNum = 5
    End Enum

    Friend Enum eXDataFields
        PieceNum = 6
        StyleNum = 7
        TextNum = 8
        UID = 9
    End Enum

    ' Entity kinds as the CAD control reports them
    Friend Enum DrawingItemKind
        ''' <summary>
        ''' EraseCircle filters on Circle and CheckForGrainLine on Line, so these numbers must match
        ''' what the CAD control's GetKind returns.
        ''' </summary>
        Line = 1
        Point = 2
        Circle = 3
        Text = 7
        Arc = 8
        Symbol = 14
    End Enum

    Friend Enum eCameoObjects
        cpLine = 1
        cpPoint = 2
        cpCircle = 3
        cpText = 7
        cpArc = 8
        cpPoly = 9
        cpSymbol = 14
    End Enum

    ' Base layers of the pattern objects
    Friend Enum eCameoObjectLayers
        cutline = 1
        sewline = 2
        intline = 3
        notch = 4
        cutout = 5
        ''' <summary>
        ''' CheckForGrainLine compares an entity's GetLayer with this value, so grainlines must sit
        ''' on layer 6.
        ''' </summary>
        grainline = 6
        gradeline = 7
        drillhole = 8
        ghostline = 9
        dartline = 10
        foldline = 11
        mirrorline = 12
        pieceNotchT = 13
        pieceNotchCastle = 14
        pieceNotchCheck = 15
        pieceNotchU = 16
        boundary = 17
        internalline = 18
        internaldrill = 19
        sewboundary = 20
    End Enum

    ' Command ids sent by the toolbar buttons
    Friend Enum eCameoCommands
        cpArc = 2004
        cpAutoPan = 2010
        cpBrkEnt = 2020
        cpCopy = 2035
        cpConstPt = 2040
        cpCutOut = 2060
        cpErase = 2070
        cpFlipH = 2083
        cpFlipV = 2089
        cpTrim = 2110
        cpLine = 2120
        cpMirror = 2133
        cpMovePt = 2135
        cpNotch = 2150
        cpUndo = 2163
        cpRotate = 2180
        cpTM = 2182
        cpZD = 2190
        cpSelAll = 2200
        cpScale = 2229
        cpSymbol = 2230
        cpText = 2241
        cpSnap = 2242
        cpZA = 2270
        cpZI = 2271
        cpZO = 2272
        cpZW = 2273
        cpZP = 2274
        cpZS = 2275
    End Enum
End Module
