' Holds the program's shared settings and working data as module-level variables, each typed by
' one of the structures declared here, so any code in the assembly reads and writes one common
' copy without passing it around. Every type here is a Structure, so a variable holds the values
' themselves: copying one into a local or passing it ByVal gives an independent copy, and changes
' meant to last must be written back through the module variable. Fields start at their defaults
' (zero, False, Nothing, Color.Empty) until assigned, and array fields stay Nothing until sized.
' Color, Size and Point come from System.Drawing.
Option Strict Off
Option Explicit On

Imports System.Drawing

''' <summary>
''' A Module's members are implicitly Shared, so each variable exists once for the whole process and
''' needs no instance; Friend limits them to this assembly. With Option Strict Off, values stored
''' into these fields convert implicitly: a Double put into an Integer or Short field is rounded,
''' and one outside the field's range throws OverflowException at run time.
''' </summary>
Module modStructures
    Friend udtGlobal As NewGlobalSetting
    Friend udtFilePaths As NewFilePath
    Friend udtFormSettings As NewFormSettings
    Friend udtPrintInfo As NewPrintInfo
    Friend udtShow As NewShowSetting
    Friend udtDisplay As NewDisplayRes
    Friend udtRuleTable As NewRuleTable
    Friend udtSizeRange As NewSizeRange
    Friend udtText As NewTextSetting
    Friend udtSpecTable As NewSpecTable
    Friend udtModules As NewInstalledModules
    Friend udtStyle As NewStyle
    ''' <summary>
    ''' Public, unlike its neighbours, which is why NewPattern must also be Public: a Public field
    ''' may not expose a Friend type.
    ''' </summary>
    Public udtPatterns As NewPattern
    Friend udtClient As NewClient
    Friend udtPrint As NewPrintSettings
    Friend udtCompany As NewCompanyInfo
    ''' <summary>
    ''' Obj and SelFilter both carry Layer, Color, Style, Width and Type, with SelFilter adding
    ''' Kind; they are separate variables, so setting one never changes the other.
    ''' </summary>
    Friend Obj As NewObjectSetting
    Friend SelFilter As NewSelectionFilter
    Friend objCameo As NewCameoObjectSettings
    ''' <summary>
    ''' Declared in the middle of the variables; order inside a module has no effect. Everything
    ''' except SizeCount is text, the size list included, so SizeCount is not derived from SizeList
    ''' and nothing here keeps the two consistent.
    ''' </summary>
    Friend Structure NewASTMTable
        Dim version As String
        Dim Author As String
        Dim CreationDate As String
        Dim CreationTime As String
        Dim Units As String
        Dim UnitFormat As String
        Dim TableName As String
        Dim SampleSize As String
        Dim SizeCount As Integer
        Dim SizeList As String
        Dim Product As String
    End Structure
    Friend udtASTMTable As NewASTMTable
    Friend udtReminders As NewReminders
    Friend udtOptionalChart As NewOptionalChart
    Friend udtLearning As NewLearning
    Friend udtContents As NewContents
    Friend udtVideos As NewVideos
    Friend udtImagePath As NewImagePath
    Friend udtLayout As NewLayout

    ''' <summary>
    ''' One measurement chart. It holds no arrays, so assigning one Measures to another copies every
    ''' field, and later edits to either leave the other untouched.
    ''' </summary>
    Friend Structure Measures
        Dim ChartName As String
        Dim ChestCir As Double  'chest/bust circumference (bust for women, chest for men)
        Dim BWidth As Double    'back width (across armhole/shoulder area)
        Dim NeckCir As Double   'neck circumference
        Dim WaistCir As Double  'waist circumference (high waist)
        Dim HipCir As Double    'hip circumference
        Dim CrotchLength As Double  'centerfront to centerback (crotch line) - not across gusset
        Dim Height As Double    'height 
        Dim BraCupSize As String    'bra cup size (only lowcase characters are used)
        Dim Cf As Double    'center front length (not including neck plate)
        Dim FWidth As Double    'front width (across armhole/shoulder area)
        Dim FSlope As Double    'front shoulder slope (change in height) - because s = sin/cos
        Dim ShLth As Double 'shoulder length
        Dim Cb As Double    'centerback length (at centerback)
        Dim BSlope As Double    'back shoulder slope (change in height so it can be + or -) - because s = sin/cos
        Dim Bicep As Double 'upper arm/bicep circumference 
        Dim ShWrist As Double   'sleeve length - from shoulder crest to the wrist (with a slightly bent arm)
        Dim SeatedFigure As Boolean 'seated figure option
        Dim UnderBust As Double 'under bust circumference for bust radius calculation
        Dim BustRadius As Double    'radius of an equivalent sphere
        Dim BustDepth As Double 'maximum depth of a bust along its vertical projection
        Dim BustPoint As Double 'line to a certain proportion of the radius
        Dim BraBustPt As Double 'additional distance from bustpoint to the bust apex due to the padding inside
        Dim BraBustCir As Double    'additional circumference due to the padding inside
        Dim BustCurve As Double 'arc curvature along the bust
        Dim BustMound As Double 'arc curvature along the lower bust (from bust apex to bustpoint)
        Dim Age As String
        Dim DateEntered As String
        Dim Notes As String
        Dim ChartActive As Boolean
        Dim Units As Integer        
        ''' <summary>
        ''' The default 0 matches none of the listed codes, so a chart has no type until this is
        ''' set.
        ''' </summary>
        Dim ChartType As Integer    '1=woman;2=man;3=girl;4=boy;5=garment
        Dim Photo1 As String
        Dim Photo2 As String
        Dim Photo3 As String
    End Structure
    ''' <summary>
    ''' Each flag shares its name with a Double field of Measures; all start False, so Calc at first
    ''' requests none of them.
    ''' </summary>
    Friend Structure MeasCalculations
        Dim BustDepth As Boolean    'calculate bust depth
        Dim BustPoint As Boolean    'calculate bust point
        Dim BraBustPt As Boolean    'bra to bust apex (from bustpoint)
        Dim BraBustCir As Boolean   'bra cup plus bust circumference difference
        Dim BustRadius As Boolean   'bust radius (radius of an equivalent sphere)
        Dim BustMound As Boolean    'bust mound curve (from lower bust to bust point - circular arc curvature)
        Dim BustCurve As Boolean    'bust curve (free flowing curve along the bust/ armhole)
    End Structure
    ''' <summary>
    ''' A Style, Width and Color set for each of several object kinds named by two-letter prefixes;
    ''' NE, DH and SY have only Width and Color. An unset Color is Color.Empty, whose alpha is zero,
    ''' so it is fully transparent.
    ''' </summary>
    Friend Structure NewCameoObjectSettings
        Dim CEStyle As Integer
        Dim CEWidth As Integer
        Dim CEColor As Color
        Dim SEStyle As Integer
        Dim SEWidth As Integer
        Dim SEColor As Color
        Dim COStyle As Integer
        Dim COWidth As Integer
        Dim COColor As Color
        Dim IEStyle As Integer
        Dim IEWidth As Integer
        Dim IEColor As Color
        Dim GEStyle As Integer
        Dim GEWidth As Integer
        Dim GEColor As Color
        Dim GRStyle As Integer
        Dim GRWidth As Integer
        Dim GRColor As Color
        Dim STStyle As Integer
        Dim STWidth As Integer
        Dim STColor As Color
        Dim PLStyle As Integer
        Dim PLWidth As Integer
        Dim PLColor As Color
        Dim DEWidth As Integer
        Dim DEStyle As Integer
        Dim DEColor As Color
        Dim FEWidth As Integer
        Dim FEStyle As Integer
        Dim FEColor As Color
        Dim NEWidth As Integer
        Dim NEColor As Color
        Dim DHWidth As Integer
        Dim DHColor As Color
        Dim SYWidth As Integer
        Dim SYColor As Color
    End Structure
    ''' <summary>
    ''' Every contact field is free text, Zip and Telephone included, so leading zeros and
    ''' punctuation are kept as entered; ChartActive is the only non-string field.
    ''' </summary>
    Friend Structure NewClient
        Dim DateEntered As String
        Dim CompanyName As String
        Dim FirstName As String
        Dim LastName As String
        Dim Title As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim Zip As String
        Dim State As String
        Dim Country As String
        Dim Telephone As String
        Dim Fax As String
        Dim Email As String
        Dim URL As String
        Dim Notes As String
        Dim Photo As String
        Dim ChartActive As Boolean
    End Structure
    ''' <summary>
    ''' Logo and Watermark hold text, not image data.
    ''' </summary>
    Friend Structure NewCompanyInfo
        Dim Name As String
        Dim Contact As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim State As String
        Dim ZipCode As String
        Dim Country As String
        Dim Website As String
        Dim Phone As String
        Dim Fax As String
        Dim Email As String
        Dim Logo As String
        Dim Watermark As String
    End Structure
    ''' <summary>
    ''' One Boolean per area plus All, which is not tied to the others: setting All to True leaves
    ''' each individual flag as it was. NewLearning and NewVideos use slightly different field sets,
    ''' so flags cannot be matched name for name across all three.
    ''' </summary>
    Friend Structure NewContents
        Dim All As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim PDS As Boolean
        Dim GRD As Boolean
        Dim MTF As Boolean
        Dim LYT As Boolean
        Dim LFL As Boolean
        Dim Libraries As Boolean
        Dim Specs As Boolean
        Dim Meas As Boolean
        Dim Print As Boolean
    End Structure
    ''' <summary>
    ''' Both values are 0 until assigned.
    ''' </summary>
    Friend Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure
    ''' <summary>
    ''' Each path is a plain string and is Nothing until assigned.
    ''' </summary>
    Friend Structure NewFilePath
        Dim ReportCurrPath As String
        Dim CurrPath As String
        Dim LastReportOpenPath As String
        Dim LastReportSavePath As String
        Dim LastCADOpenPath As String
        Dim LastCADSavePath As String
        Dim BackUpPath As String
    End Structure
    ''' <summary>
    ''' Each form position is kept twice, as separate X and Y Integers and as a Point, and the main
    ''' and help sizes both as Width/Height and as a Size. The pairs are independent: setting
    ''' formMainX to 100 leaves formMainPt.X at its old value until it is copied across.
    ''' </summary>
    Friend Structure NewFormSettings
        Dim WindowState As Integer
        Dim formMainWidth As Integer
        Dim formMainHeight As Integer
        Dim formMainSize As Size
        Dim formMainX As Integer
        Dim formMainY As Integer
        Dim formMainPt As Point
        Dim formDockerX As Integer
        Dim formDockerY As Integer
        Dim formDockerPt As Point
        Dim formHelpWidth As Integer
        Dim formHelpHeight As Integer
        Dim formHelpSize As Size
        Dim formHelpX As Integer
        Dim formHelpY As Integer
        Dim formHelpPt As Point
        Dim formTextX As Integer
        Dim formTextY As Integer
        Dim formTextPt As Point
        Dim formTapeMeasX As Integer
        Dim formTapeMeasY As Integer
        Dim formTapeMeasPt As Point
    End Structure
    ''' <summary>
    ''' The unit choice is spread over iUnits, dUnits, sUnits and sUnitsAbr, with RoundUnits beside
    ''' them; these are independent fields, so changing one updates none of the others. LicenseID
    ''' and ComputerID are Integers, so they cannot hold values above 2,147,483,647.
    ''' </summary>
    Friend Structure NewGlobalSetting
        Dim Program As String
        Dim ProgramTitle As String
        Dim ProgramShortName As String
        Dim FileExt As String
        Dim SkinName As String
        Dim ProgramLaunch As Boolean
        Dim LastUpdate As String
        Dim CameoModule As Integer
        Dim HelpModule As String
        Dim AdminPassword As String
        Dim AdminName As String
        Dim LicenseID As Integer
        Dim Password As String
        Dim LicensePW As String
        Dim ComputerID As Integer
        Dim Language As String
        Dim LaunchInstance As Boolean
        Dim BodyType As Integer
        Dim PatternType As Integer
        Dim Upgraded As Boolean
        Dim Name As String
        Dim Email As String
        Dim Telephone As String
        Dim SessionCode As String
        Dim OptionalDataFlag As Boolean
        Dim MeasLabelDefaults As Boolean
        Dim ShowSuperTips As Boolean
        Dim TouchMode As Boolean
        Dim InterfaceStyle As Integer
        Dim ShowSloper As Boolean
        Dim HelpExpand As Boolean
        Dim OpenPDS As Boolean
        Dim OpenStyleName As String
        Dim iUnits As Integer
        Dim dUnits As Double
        Dim sUnits As String
        Dim RoundUnits As Integer
        Dim sUnitsAbr As String
    End Structure
    Friend Structure NewImagePath
        Dim Settings As String
        Dim GuideSheets As String
        Dim ChartPhotos As String
        Dim Tech As String
        Dim Layouts As String
        Dim Temp As String
        Dim Summary As String
        Dim Measurements As String
        Dim Custom As String
        Dim Sketches As String
        Dim Styles As String
        Dim Patterns As String
    End Structure
    ''' <summary>
    ''' Every flag starts False, so no module counts as installed until one is set.
    ''' </summary>
    Friend Structure NewInstalledModules
        Dim PDS As Boolean
        Dim MTF As Boolean
        Dim GRD As Boolean
        Dim WLB As Boolean
        Dim MLB As Boolean
        Dim CLB As Boolean
        Dim BLB As Boolean
        Dim KLB As Boolean
    End Structure
    ''' <summary>
    ''' SpreadType is a Boolean, so only two spread kinds can be recorded; lengths, width and
    ''' selvages are Doubles.
    ''' </summary>
    Friend Structure NewLayout
        Dim StyleNum As String
        Dim LayoutName As String
        Dim MaterialCode As String
        Dim Length As Double
        Dim Width As Double
        Dim Group As String
        Dim TopSelvage As Double
        Dim BottomSelvage As Double
        Dim SpreadType As Boolean
        Dim StripePlaid As String
        Dim DateSaved As String
    End Structure
    Friend Structure NewLearning
        Dim All As Boolean
        Dim PDS As Boolean
        Dim MTF As Boolean
        Dim GRD As Boolean
        Dim LYT As Boolean
        Dim LFL As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim Specs As Boolean
        Dim Libraries As Boolean
        Dim Projects As Boolean
        Dim Printing As Boolean
    End Structure
    Friend Structure NewObjectSetting
        Dim Layer As Integer
        Dim Color As Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure
    ''' <summary>
    ''' The Integer fields hold whole numbers only; with Option Strict Off, 12.5 stored in one
    ''' rounds to even and gives 12, while 13.5 gives 14. The ten Meas, MeasText and DMeasText slots
    ''' are numbered fields rather than arrays, so each must be reached by name, not by index.
    ''' </summary>
    Friend Structure NewOptionalChart
        Dim ShortLength As Integer
        Dim KneeLength As Integer
        Dim FloorLength As Integer
        Dim InseamLength As Integer
        Dim ElbowLength As Double
        Dim WristLength As Double
        Dim KneeDepth As Integer
        Dim UnderBust As Double
        Dim HighHipCir As Double
        Dim SideseamFloor As Integer
        Dim Meas1 As Double
        Dim Meas2 As Double
        Dim Meas3 As Double
        Dim Meas4 As Double
        Dim Meas5 As Double
        Dim Meas6 As Double
        Dim Meas7 As Double
        Dim Meas8 As Double
        Dim Meas9 As Double
        Dim Meas10 As Double
        Dim MeasText1 As String
        Dim MeasText2 As String
        Dim MeasText3 As String
        Dim MeasText4 As String
        Dim MeasText5 As String
        Dim MeasText6 As String
        Dim MeasText7 As String
        Dim MeasText8 As String
        Dim MeasText9 As String
        Dim MeasText10 As String
        Dim DMeasText1 As String
        Dim DMeasText2 As String
        Dim DMeasText3 As String
        Dim DMeasText4 As String
        Dim DMeasText5 As String
        Dim DMeasText6 As String
        Dim DMeasText7 As String
        Dim DMeasText8 As String
        Dim DMeasText9 As String
        Dim DMeasText10 As String
    End Structure
    ''' <summary>
    ''' Piece data sits in separate arrays beside NumPieces; every array is Nothing until ReDim, and
    ''' the structure does not keep their lengths equal to NumPieces. Copying a NewPattern copies
    ''' only the array references, so the copy and the original share the same elements.
    ''' </summary>
    Public Structure NewPattern
        Dim NumPieces As Integer
        Dim PieceNames() As String
        Dim PieceTypes() As String
        Dim BodySide() As Integer
        Dim TagsDone As Integer
        Dim RulesDone As Integer
        Dim NumDarts() As Integer
        Dim CenterDart() As Integer
        Dim NeckDart() As Integer
        Dim ShoulderDart() As Integer
        Dim ArmscyeDart() As Integer
        Dim SideDart() As Integer
        Dim AboveWaistDart() As Integer
        Dim BelowWaistDart() As Integer
    End Structure
    Friend Structure NewPrintInfo
        Dim PrintData As Boolean
        Dim StyleNum As Boolean
        Dim StyleName As Boolean
        Dim StyleDate As Boolean
        Dim SizeRange As Boolean
        Dim BaseSize As Boolean
        Dim Season As Boolean
        Dim CompanyInfo As Boolean
        Dim Notes As Boolean
    End Structure
    ''' <summary>
    ''' PrintMarkStyle is a Short, so any value stored here must lie between -32768 and 32767 or the
    ''' conversion throws OverflowException.
    ''' </summary>
    Friend Structure NewPrintSettings
        Dim PrintScale As Integer
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer
        Dim PrintScaleOn As Boolean
        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean
        Dim PrintMarkStyle As Short
        Dim PrintSetup As Boolean
        Dim PrintMarks As Boolean
    End Structure
    ''' <summary>
    ''' Reminder is the one Integer among the Booleans.
    ''' </summary>
    Friend Structure NewReminders
        Dim SaveFiles As Boolean
        Dim ReviewSummary As Boolean
        Dim PrintNoSeams As Boolean
        Dim ReviewGuideSheet As Boolean
        Dim AddNotes As Boolean
        Dim PrintMarks As Boolean
        Dim CheckUpdate As Boolean
        Dim PrintPDF As Boolean
        Dim TakeMeas As Boolean
        Dim Reminder As Integer
        Dim BackUp As Boolean
    End Structure
    ''' <summary>
    ''' Sizes and DartTypes are Nothing until sized. SizeCount and iBaseSize are stored apart from
    ''' Sizes and BaseSizeName, so they agree only when code sets them together.
    ''' </summary>
    Friend Structure NewRuleTable
        Dim TableName As String
        Dim GradeMethod As Integer
        Dim SizeRangeName As String
        Dim BaseChartName As String
        Dim BaseSizeName As String
        Dim SizeCount As Integer
        Dim Sizes() As String
        Dim iBaseSize As Integer
        Dim GradeUnits As Integer
        Dim DartTypes() As Boolean
        Dim TableType As String
        Dim Notes As String
    End Structure
    Friend Structure NewSelectionFilter
        Dim Kind As Integer
        Dim Layer As Integer
        Dim Color As Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure
    Friend Structure NewShowSetting
        Dim ShowView As Integer
        Dim ShowBodyType As Integer
        Dim ShowSeason As String
        Dim ShowGarmentType As String
        Dim ShowAllCharts As Boolean
        Dim ShowAllStyles As Boolean
        Dim ShowAllFiles As Boolean
        Dim ShowTagsDone As Boolean
        Dim ShowNoTagsDone As Boolean
        Dim StylesExpand As Boolean
        Dim ShowGradeMethod As String
        Dim ShowStylesFlag As Integer
        ''' <summary>
        ''' Date fields default to Date.MinValue, so an unset range has both ends at the earliest
        ''' representable date.
        ''' </summary>
        Dim ShowTo As Date
        Dim ShowFrom As Date
    End Structure
    ''' <summary>
    ''' Arrays here are zero-based: ReDim Sizes(SizeCount - 1) gives exactly SizeCount slots,
    ''' whereas ReDim Sizes(SizeCount) gives one more. Sizes and Colors are sized separately, and
    ''' copying the structure shares both arrays rather than duplicating them.
    ''' </summary>
    Friend Structure NewSizeRange
        Dim SizeRangeName As String
        Dim BaseSizeName As String
        Dim iBaseSize As Integer
        Dim Sizes() As String
        Dim Colors() As Color
        Dim SizeCount As Integer
    End Structure
    ''' <summary>
    ''' SizeNames is Nothing until sized, and SizeCount is not derived from its length.
    ''' </summary>
    Friend Structure NewSpecTable
        Dim TableName As String
        Dim BaseSize As String
        Dim SizeCount As Integer
        Dim SizeNames() As String
        Dim Image1 As String
        Dim Image2 As String
        Dim Image3 As String
        Dim Comments As String
    End Structure
    ''' <summary>
    ''' The garment type is kept twice, as sGarmentType and iGarmentType, and the grade method both
    ''' as GradeMethod and as the CGR and MGR Booleans, each with its own table name and done flag;
    ''' nothing here stops both Booleans being True or both False.
    ''' </summary>
    Friend Structure NewStyle
        Dim StyleNum As String
        Dim StyleName As String
        Dim ClientName As String
        Dim StyleType As Integer
        Dim Season As String
        Dim sGarmentType As String
        Dim iGarmentType As Integer
        Dim SizeRange As String
        Dim Description As String
        Dim DateCreated As String
        Dim StyleActive As Boolean
        Dim GradeMethod As Integer
        Dim CGRGradeMethod As Boolean
        Dim MGRGradeMethod As Boolean
        Dim CGRGradingDone As Boolean
        Dim MGRGradingDone As Boolean
        Dim CGRTableName As String
        Dim MGRTableName As String
        Dim MTFDone As Boolean
        Dim LayoutSaved As Boolean
        Dim PatternSheet As Boolean
        Dim SpecSheet As Boolean
        Dim SewingSpecSheet As Boolean
        Dim CostSheet As Boolean
        Dim Schedule As Boolean
        Dim Sketch As String
        Dim TechDrawing As String
        Dim Colors As String
        Dim ColorPaletteName As String
        Dim Notes As String
        Dim Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Justify is a Short, so values outside -32768 to 32767 throw OverflowException on assignment.
    ''' </summary>
    Friend Structure NewTextSetting
        Dim TextHeight As Double
        Dim TextAngle As Double
        Dim FontName As String
        Dim TextColor As Color
        Dim DimTextHeight As Double
        Dim PrintText As Boolean
        Dim Justify As Short
    End Structure
    Friend Structure NewVideos
        Dim All As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim PDS As Boolean
        Dim GRD As Boolean
        Dim MTF As Boolean
        Dim LYT As Boolean
        Dim LFL As Boolean
        Dim Libraries As Boolean
        Dim Specs As Boolean
        Dim Meas As Boolean
        Dim Print As Boolean
        Dim Projects As Boolean
    End Structure
    ''' <summary>
    ''' Unlike System.Drawing.Point, whose X and Y are Integers, these are Doubles, so 10.25 stays
    ''' 10.25 instead of becoming 10.
    ''' </summary>
    Friend Structure Point2d
        Dim X As Double
        Dim Y As Double
    End Structure
    ''' <summary>
    ''' As New on a structure just runs its parameterless constructor, so these start with every
    ''' field at its default, the same as a plain declaration. udtMeas and udtBaseMeas are separate
    ''' values; assigning one to the other copies every field.
    ''' </summary>
    Friend Calc As New MeasCalculations
    Friend udtMeas As New Measures
    Friend udtBaseMeas As New Measures
End Module
