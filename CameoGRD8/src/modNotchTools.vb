' Draws five kinds of notch (slit, T, V, U and castle) into the active CAD drawing at a distance
' along the entity in glEHandle0, measured from gdpP0, and then groups the new entities into a
' symbol that is marked do-not-explode. Every routine follows the same order. It sets layer 4 and
' the colour of the size being edited, then computes points with LocatePt, Locate and LinePt. It
' adds and selects each line or arc and tags the first one in XData slot 5. It then scans the
' existing symbol definitions for the next free numbered name, creates the symbol at the notch
' start, and tags the resulting entity with a part code and a layer. The routines rely on the
' shared globals gActiveCAD, giEditSizeLayer, giEditPieceNum, glEHandle0, gdpP0 and gdRAngle,
' which must be set before any call.
Option Compare Text


Module modNotchTools
    
	''' <summary>
	''' Draws a single line of length NDepth starting NtDist along the edge, and wraps it as symbol
	''' "SlitN".
	''' </summary>
	Friend Sub DrawSlitNotch(ByRef NDepth As Double, ByRef NtDist As Double)
		
		Dim Pt3 As Point2d
		Dim Pt4 As Point2d
		Dim EHandle As Long
		Dim SNString As String
		Dim Layer As Integer
		Dim DefCount As Long
		Dim SplitPos As Integer
		Dim SSNum As Long
		
		EHandle = - 1
		
		SSNum = 0
		
		gActiveCAD.SetLayer(- 1, 4)
		gActiveCAD.SetColor(- 1, udtSizeRange.Colors(giEditSizeLayer))
		
		
		'draw line
		LocatePt(glEHandle0, gdpP0, NtDist, Pt3)
		LocatePt(glEHandle0, gdpP0, NtDist + NDepth, Pt4)
		' Pt4 is both an input and the output here, so the point NDepth further along is replaced
		' by what LinePt returns from Pt3, NDepth and gdRAngle; the slit runs from Pt3 to that
		' result.
		LinePt(Pt3, Pt4, NDepth, gdRAngle, Pt4)
		
		AddLineBP(Pt3, Pt4)
		
		' Last fills EHandle with the line just added so it can be made current, selected and
		' given the value 1 in XData slot 5.
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		gActiveCAD.SetSelected(EHandle, True)
		Layer = 1
		gActiveCAD.SetXData(EHandle, 5, Layer)  'line.
		
		
		'Create Symbol
		DefCount = gActiveCAD.GetSymbolDefinitionCount()
		
		SNString = gActiveCAD.GetFirstSymbolDefName
		
		Dim Ndx As Integer
		
		Dim SNdx As Integer
		For Ndx = 0 To DefCount - 1
			
			' With Option Compare Text, InStr ignores case here. Any definition name containing
			' "Slit" is looked at, and with none the loop does not run.
			SplitPos = InStr(1, SNString, "Slit")
			If SplitPos > 0 Then
				'found one
				SSNum = Math.Max(SSNum, CLng(Val(Mid(SNString, SplitPos + 4))) + 1)
			End If
			
			SNString = gActiveCAD.GetNextSymbolDefName
			
		Next 
		' One past the highest suffix in use becomes the suffix. With "Slit0" to "Slit2" the name
		' is "Slit3", and with none it is "Slit0".
		SNString = "Slit" & SSNum
		gActiveCAD.SymbolCreate(SNString, Pt3.X, Pt3.Y)
		gActiveCAD.SetDoNotExplodeDef(SNString, True)
		
		gActiveCAD.RedrawTool()
		
		' After SymbolCreate, the handle from Last is the entity that receives the part code and
		' layer.
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		' The & joins two numbers as text before the Integer conversion: piece 3 on size layer 2
		' gives "13" & "52", so 1352.
		SNdx = (giEditPieceNum + 10) & (50 + giEditSizeLayer)
		gActiveCAD.SetXData(EHandle, 0, SNdx)  'part code
		gActiveCAD.SetXData(EHandle, 4, (50 + giEditSizeLayer)) 'lay
		
		gActiveCAD.SetSelected(EHandle, True)
	End Sub
	''' <summary>
	''' Draws a stem like the slit plus a crossbar of width NWidth at its far end, and names the
	''' symbol "TNotchN".
	''' </summary>
	Friend Sub DrawTNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double)

		
		Dim Pt1 As Point2d
		Dim Pt2 As Point2d
		Dim Pt3 As Point2d
		Dim Pt4 As Point2d
		Dim EHandle As Long
		Dim SNString As String
		Dim DefCount As Long
		Dim SplitPos As Integer
		Dim SSNum As Long
		Dim SNdx As Integer
		
		EHandle = - 1
		
		SSNum = 0
		
		gActiveCAD.SetLayer(- 1, 4)
		gActiveCAD.SetColor(- 1, udtSizeRange.Colors(giEditSizeLayer))
		
		
		'draw line
		LocatePt(glEHandle0, gdpP0, NtDist, Pt3)
		LocatePt(glEHandle0, gdpP0, NtDist + NDepth, Pt4)
		LinePt(Pt3, Pt4, NDepth, gdRAngle, Pt4)
		
		AddLineBP(Pt3, Pt4)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		'create full symbol.
		SNdx = 1
		gActiveCAD.SetXData(EHandle, 5, SNdx)
		
		'draw T
		
		LinePt(Pt4, Pt3, NDepth, gdRAngle, Pt1)
		
		Locate(Pt4, Pt1, NWidth / 2, Pt2)
		Locate(Pt2, Pt4, NWidth, Pt1)
		
		AddLineBP(Pt1, Pt2)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		gActiveCAD.SetSelected(EHandle, True)
		'Create Symbol
		
		DefCount = gActiveCAD.GetSymbolDefinitionCount()
		
		SNString = gActiveCAD.GetFirstSymbolDefName
		
		Dim Ndx As Integer
		For Ndx = 0 To DefCount - 1
			
			SplitPos = InStr(1, SNString, "TNotch")
			If SplitPos > 0 Then
				'found one
				SSNum = Math.Max(SSNum, CLng(Val(Mid(SNString, SplitPos + 6))) + 1)
			End If
			
			SNString = gActiveCAD.GetNextSymbolDefName
			
		Next 
		SNString = "TNotch" & SSNum
		gActiveCAD.SymbolCreate(SNString, Pt3.X, Pt3.Y)
		gActiveCAD.SetDoNotExplodeDef(SNString, True)
		
		gActiveCAD.RedrawTool()
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		SNdx = (giEditPieceNum + 10) & (50 + giEditSizeLayer)
		gActiveCAD.SetXData(EHandle, 0, SNdx)  'part code
		gActiveCAD.SetXData(EHandle, 4, (50 + giEditSizeLayer)) 'lay
		
		gActiveCAD.SetSelected(EHandle, True)
		
	End Sub
	''' <summary>
	''' Draws two sides that meet at the tip, forming a V that is NWidth across at the edge and
	''' NDepth deep.
	''' </summary>
	Friend Sub DrawVNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double)

		
		Dim Pt1 As Point2d
		Dim Pt2 As Point2d
		Dim Pt3 As Point2d
		Dim Pt4 As Point2d
		Dim EHandle As Long
		Dim SNString As String
		Dim DefCount As Long
		Dim SplitPos As Integer
		Dim SSNum As Long
		Dim SNdx As Integer
		
		EHandle = - 1
		
		SSNum = 0
		
		gActiveCAD.SetLayer(- 1, 4)
		gActiveCAD.SetColor(- 1, udtSizeRange.Colors(giEditSizeLayer))
		
		
		'draw V
		LocatePt(glEHandle0, gdpP0, NtDist, Pt3)
		LocatePt(glEHandle0, gdpP0, NtDist + NDepth, Pt4)
		' Pt1 and Pt2 are found from Pt3 and the unmodified Pt4 before LinePt overwrites Pt4.
		' Running LinePt first would base the V's opening on the tip instead.
		Locate(Pt3, Pt4, NWidth / 2, Pt1)
		Locate(Pt1, Pt3, NWidth, Pt2)
		
		LinePt(Pt3, Pt4, NDepth, gdRAngle, Pt4)
		
		
		' Both sides end at the replaced Pt4, so the two lines meet at the notch tip.
		AddLineBP(Pt1, Pt4)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		'create full symbol.
		SNdx = 1
		gActiveCAD.SetXData(EHandle, 5, SNdx)
		
		AddLineBP(Pt2, Pt4)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		
		
		'Create Symbol
		
		DefCount = gActiveCAD.GetSymbolDefinitionCount()
		
		SNString = gActiveCAD.GetFirstSymbolDefName
		
		Dim Ndx As Integer
		For Ndx = 0 To DefCount - 1
			
			SplitPos = InStr(1, SNString, "VNotch")
			If SplitPos > 0 Then
				'found one
				SSNum = Math.Max(SSNum, CLng(Val(Mid(SNString, SplitPos + 6))) + 1)
			End If
			
			SNString = gActiveCAD.GetNextSymbolDefName
			
		Next 
		SNString = "VNotch" & SSNum
		gActiveCAD.SymbolCreate(SNString, Pt3.X, Pt3.Y)
		gActiveCAD.SetDoNotExplodeDef(SNString, True)
		
		gActiveCAD.RedrawTool()
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		SNdx = (giEditPieceNum + 10) & (50 + giEditSizeLayer)
		gActiveCAD.SetXData(EHandle, 0, SNdx)  'part code
		gActiveCAD.SetXData(EHandle, 4, (50 + giEditSizeLayer)) 'lay
		
		gActiveCAD.SetSelected(EHandle, True)
		
	End Sub
	''' <summary>
	''' Draws two parallel sides joined by an arc at the bottom, and names the symbol "UNotchN".
	''' </summary>
	Friend Sub DrawUNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double)

		
		Dim Pt1 As Point2d
		Dim Pt2 As Point2d
		Dim Pt3 As Point2d
		Dim Pt4 As Point2d
		Dim Pt5 As Point2d
		Dim Pt6 As Point2d
		Dim Pt7 As Point2d
		Dim EHandle As Long
		Dim SNString As String
		Dim DefCount As Long
		Dim SplitPos As Integer
		' SSNum is Integer here and the suffix goes through CInt, unlike the Long and CLng used in
		' the slit, T and V routines.
		Dim SSNum As Integer
		Dim SNdx As Integer
		
		EHandle = - 1
		
		SSNum = 0
		
		gActiveCAD.SetLayer(- 1, 4)
		gActiveCAD.SetColor(- 1, udtSizeRange.Colors(giEditSizeLayer))
		
		
		'draw U
		LocatePt(glEHandle0, gdpP0, NtDist, Pt3)
		LocatePt(glEHandle0, gdpP0, NtDist + NDepth, Pt4)
		Locate(Pt3, Pt4, NWidth / 2, Pt2)
		Locate(Pt2, Pt3, NWidth, Pt1)
		
		LinePt(Pt3, Pt4, NDepth, gdRAngle, Pt4)
		
		' Pt7 lies 0.1 beyond the depth toward the tip, so the arc bulges past the sides' ends;
		' with NDepth 0.5 it is at 0.6.
		Locate(Pt3, Pt4, NDepth + 0.1, Pt7)
		LinePt(Pt4, Pt3, NDepth, gdRAngle, Pt5)
		Locate(Pt4, Pt5, NWidth / 2, Pt6)
		' Pt5 and Pt6 are the ends of the sides at depth, spaced NWidth apart around the new Pt4
		' in the same way as the T crossbar.
		Locate(Pt6, Pt4, NWidth, Pt5)
		
		AddLineBP(Pt5, Pt1)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		'create full symbol.
		SNdx = 1
		gActiveCAD.SetXData(EHandle, 5, SNdx)
		
		AddLineBP(Pt6, Pt2)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		
		' The arc is defined by three points: it starts at Pt5, passes through Pt7 and ends at
		' Pt6, closing the bottom of the U.
		AddArcBP(Pt5, Pt7, Pt6)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		
		
		
		'Create Symbol
		
		DefCount = gActiveCAD.GetSymbolDefinitionCount()
		
		SNString = gActiveCAD.GetFirstSymbolDefName
		
		Dim Ndx As Integer
		For Ndx = 0 To DefCount - 1
			
			SplitPos = InStr(1, SNString, "UNotch")
			If SplitPos > 0 Then
				'found one
				SSNum = Math.Max(SSNum, CInt(Val(Mid(SNString, SplitPos + 6))) + 1)
			End If
			
			SNString = gActiveCAD.GetNextSymbolDefName
			
		Next 
		SNString = "UNotch" & SSNum
		gActiveCAD.SymbolCreate(SNString, Pt3.X, Pt3.Y)
		gActiveCAD.SetDoNotExplodeDef(SNString, True)
		
		gActiveCAD.RedrawTool()
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		SNdx = (giEditPieceNum + 10) & (50 + giEditSizeLayer)
		gActiveCAD.SetXData(EHandle, 0, SNdx)  'part code
		gActiveCAD.SetXData(EHandle, 4, (50 + giEditSizeLayer)) 'lay
		
		gActiveCAD.SetSelected(EHandle, True)
		
	End Sub
	
	''' <summary>
	''' Draws a square-cornered notch: two sides and a bottom line of width NWidth. Unlike the other
	''' routines, its arguments are ByVal and its base point is Pt4.
	''' </summary>
	Friend Sub DrawCastleNotch(ByVal NDepth As Double, ByVal NWidth As Double, ByVal NtDist As Double)

		Dim Pt1 As Point2d
		Dim Pt2 As Point2d
		Dim Pt3 As Point2d
		Dim Pt4 As Point2d
		Dim Pt5 As Point2d
		Dim Pt6 As Point2d
		Dim EHandle As Long
		Dim SNString As String
		Dim DefCount As Integer
		Dim SplitPos As Integer
		Dim SSNum As Integer
		Dim SNdx As Integer
		
		EHandle = - 1
		
		SSNum = 0
		
		gActiveCAD.SetLayer(- 1, 4)
		gActiveCAD.SetColor(- 1, udtSizeRange.Colors(giEditSizeLayer))
		
		'draw Castle
		LocatePt(glEHandle0, gdpP0, NtDist, Pt4)
		LocatePt(glEHandle0, gdpP0, NtDist + NDepth, Pt5)
		Locate(Pt4, Pt5, NWidth / 2, Pt3)
		Locate(Pt3, Pt4, NWidth, Pt2)
		
		' Pt5 moves from its along-edge position to the depth point, after Pt3 and Pt2 have
		' already been placed around the original points.
		LinePt(Pt4, Pt5, NDepth, gdRAngle, Pt5)
		LinePt(Pt5, Pt4, NDepth, gdRAngle, Pt1)
		Locate(Pt5, Pt1, NWidth / 2, Pt6)
		Locate(Pt6, Pt5, NWidth, Pt1)
		
		AddLineBP(Pt1, Pt2)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		'create full symbol.
		SNdx = 1
		gActiveCAD.SetXData(EHandle, 5, SNdx)
		
		AddLineBP(Pt6, Pt3)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		
		' This line joins the two deep corners and forms the flat bottom between the sides drawn
		' from Pt2 and Pt3.
		AddLineBP(Pt1, Pt6)
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		gActiveCAD.SetSelected(EHandle, True)
		
		
		'Create Symbol
		
		DefCount = gActiveCAD.GetSymbolDefinitionCount()
		
		SNString = gActiveCAD.GetFirstSymbolDefName
		
		Dim Ndx As Integer
		For Ndx = 0 To DefCount - 1
			
			SplitPos = InStr(1, SNString, "Castle")
			If SplitPos > 0 Then
				'found one
				SSNum = Math.Max(SSNum, CInt(Val(Mid(SNString, SplitPos + 6))) + 1)
			End If
			
			SNString = gActiveCAD.GetNextSymbolDefName
			
		Next 
		SNString = "Castle" & SSNum
		' The symbol's base point is Pt4, the point NtDist along the edge, matching the Pt3 base
		' used by the other notch routines.
		gActiveCAD.SymbolCreate(SNString, Pt4.X, Pt4.Y)
		gActiveCAD.SetDoNotExplodeDef(SNString, True)
		
		gActiveCAD.RedrawTool()
		
		gActiveCAD.Last(EHandle)
		gActiveCAD.SetCurrentEntity(EHandle)
		
		SNdx = (giEditPieceNum + 10) & (50 + giEditSizeLayer)
		gActiveCAD.SetXData(EHandle, 0, SNdx)  'part code
		gActiveCAD.SetXData(EHandle, 4, (50 + giEditSizeLayer)) 'lay
		
		gActiveCAD.SetSelected(EHandle, True)
		' This second redraw runs after the XData and selection changes, which the other routines
		' leave without a final redraw.
		gActiveCAD.RedrawTool()
		
	End Sub
End Module
