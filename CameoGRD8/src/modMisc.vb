' Builds and manages the drawing held in gActiveCAD, working through shared globals such as
' udtText, udtStyle, udtPatterns and udtRuleTable. Style and company text is written on layer 21
' above the drawing's extent, and can then be erased, grouped into one symbol or exploded again.
' Pattern objects are tagged in XData slot 0 with a UID made of the piece index plus 10 followed
' by the layer index; SetUIDS must tag objects before CreateCustomBlocks or CreateGradedBlocks use
' those leading digits to gather each piece, or each piece and size, into a named symbol, and
' ResetUIDS shifts the tags down after a piece is removed. Many routines work the same way: set a
' layer selection filter, select all, act on the selection, then clear the selection and the
' filter so later tools see every layer. The remaining helpers edit or erase the layer-47 rule
' text, erase objects by their slot-4 size layer, total the lengths of selected lines and arcs,
' and map indexes to line types, styles and layers.
Option Strict Off
Option Explicit On
Imports DevExpress.Utils
Module modMisc
	
	'********************************************************************************************
	'Adds the company data and the style data as text above the pattern,
	'using the current text and print settings.
	'********************************************************************************************
	Friend Sub AddStyleText()
		Dim bpIns As Point2d
		Dim sText As String
		Dim lJust As Integer
        Dim bpLL As Point2d
        Dim bpUR As Point2d

        ' lJust starts at code 76, the same code the routine restores at the end. When company
        ' data is printed it is replaced by 67, so a Justify value outside 0 to 2 leaves the style
        ' lines with whichever code was set last.
        lJust = 76

        Try

            ' Each setting goes to the current drawing state through handle -1, so the text added
            ' below lands on layer 21 with udtText's font, colour, height and angle.
            ' EraseStyleText, GroupStyleText and UnGroupStyleText find this text again by that
            ' layer.
            gActiveCAD.SetLayer(-1, 21)
            gActiveCAD.SetTextFont(-1, udtText.FontName)
            gActiveCAD.SetColor(-1, udtText.TextColor)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
            gActiveCAD.SetTextAngle(-1, udtText.TextAngle)

            ' Selecting everything and zooming to the selection fits the view to the drawing, so
            ' the zoom corners read back by GetCurrentZoomBP mark the drawing's extent. The
            ' selection is dropped right after, so the text added below starts with nothing
            ' selected.
            gActiveCAD.SelectAll()
            gActiveCAD.ZoomSelectedTool()
            GetCurrentZoomBP(bpUR, bpLL)
            gActiveCAD.DeSelectAll()

            ' The block starts 1 unit left of the right edge and 5 units above the top; for
            ' example, an upper-right corner of (40, 30) puts the first line at (39, 35).
            bpIns.X = bpUR.X - 1
            bpIns.Y = bpUR.Y + 5

            If udtPrintInfo.CompanyInfo Then
                lJust = 67
                gActiveCAD.SetTextJustification(-1, lJust)
                ' LoadCompanyInfo fills udtCompany, which the lines below read; it is called only
                ' when company data is printed.
                LoadCompanyInfo()

                If Not udtCompany.Name = "" Then
                    sText = udtCompany.Name
                    AddTextBP(bpIns, sText)
                End If
                If Not udtCompany.Address1 = "" Then
                    bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Address1
                    AddTextBP(bpIns, sText)
                End If
                If Not udtCompany.Address2 = "" Then
                    bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Address2
                    AddTextBP(bpIns, sText)
                End If
                ' City, state and ZIP share one line and are joined whenever City is filled, even
                ' if state or ZIP is empty. Phone and fax, and email and website, are joined the
                ' same way.
                If Not udtCompany.City = "" Then
                    bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.City & ", " & udtCompany.State & " " & udtCompany.ZipCode
                    AddTextBP(bpIns, sText)
                End If
                If Not udtCompany.Phone = "" Then
                    bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Phone & " " & udtCompany.Fax
                    AddTextBP(bpIns, sText)
                End If
                If Not udtCompany.Email = "" Then
                    bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Email & " " & udtCompany.Website
                    AddTextBP(bpIns, sText)
                End If
                ' The logo is looked up by file name in the Styles\Reports folder under
                ' gsSystemPath and is inserted only when that file exists; otherwise nothing is
                ' added.
                If Not udtCompany.Logo = "" Then
                    Dim sLogo As String = gsSystemPath & "\Styles\Reports\" & udtCompany.Logo
                    If System.IO.File.Exists(sLogo) Then
                        gActiveCAD.SetBitmapPixelsPerInch(10)
                        Dim bLogoInserted As Boolean = gActiveCAD.AddBitmapEntity(sLogo)
                    End If
                End If
            End If


            ' Justify values 0, 1 and 2 map to codes 76, 82 and 67. The company block above always
            ' uses 67, and this choice applies only to the style lines that follow.
            Select Case udtText.Justify
                Case 0
                    lJust = 76
                Case 1
                    lJust = 82
                Case 2
                    lJust = 67
            End Select
            gActiveCAD.SetTextJustification(-1, lJust)

            If udtPrintInfo.StyleNum Then
                ' The first style line drops by the text height plus 1 rather than plus 0.15,
                ' which leaves a wider gap below the company block or the starting point.
                bpIns.Y = bpIns.Y - (udtText.TextHeight + 1)
                sText = "Style Number: " & udtStyle.StyleNum
                AddTextBP(bpIns, sText)
            End If

            If udtPrintInfo.StyleName Then
                bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                sText = "Style Name: " & udtStyle.StyleName
                AddTextBP(bpIns, sText)
            End If

            If udtPrintInfo.StyleDate Then
                bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                ' DateCreated goes through CDate and back through CStr, so it is rewritten in the
                ' current culture's date format. A value CDate cannot read raises an error that
                ' ends the routine in the Catch below, and the remaining lines are not written.
                sText = "Date Created: " & CStr(CDate(udtStyle.DateCreated))
                AddTextBP(bpIns, sText)
            End If

            If udtPrintInfo.Season Then
                bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                sText = "Season: " & udtStyle.Season
                AddTextBP(bpIns, sText)
            End If

            If udtPrintInfo.SizeRange Then
                bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                sText = "Size Range: " & udtStyle.SizeRange
                AddTextBP(bpIns, sText)
            End If

            If udtPrintInfo.BaseSize Then
                ' LoadSizeRangeRecord takes its key from udtSizeRange.SizeRangeName, so the
                ' style's size range must be copied there first for BaseSizeName to belong to this
                ' style.
                udtSizeRange.SizeRangeName = udtStyle.SizeRange
                LoadSizeRangeRecord()
                bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                sText = "Base Size: " & udtSizeRange.BaseSizeName
                AddTextBP(bpIns, sText)
            End If

            ' Notes are written only when the option is on and there is note text.
            ' PrintStyleNotes, by contrast, writes the label even when the notes are empty.
            If udtPrintInfo.Notes And Not udtStyle.Notes = "" Then
                bpIns.Y = bpIns.Y - (udtText.TextHeight + 0.15)
                sText = "Notes: " & udtStyle.Notes
                AddTextBP(bpIns, sText)
            End If

            ' The angle, justification code and layer go back to 0, 76 and 46, so drawing done
            ' after this routine does not inherit the style-text settings.
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextJustification(-1, 76)
            gActiveCAD.SetLayer(-1, 46)

        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' GeneralError receives the running method's name from reflection, so each handler in
            ' this module reports where the failure happened without a hard-coded string.
            GeneralError(sProcName, excep)
        End Try

    End Sub

    '********************************************************************************************
    'Adds the style notes as text at the location passed in.
    '********************************************************************************************
    Friend Sub PrintStyleNotes(dLocation As Double)
        Dim bpIns As Point2d
        Dim sText As String
        Dim lJust As Integer

        lJust = 76

        Try

            gActiveCAD.SetLayer(-1, 21)
            gActiveCAD.SetTextFont(-1, udtText.FontName)
            gActiveCAD.SetColor(-1, udtText.TextColor)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)
            gActiveCAD.SetTextAngle(-1, udtText.TextAngle)

            ' This uses the same Justify-to-code mapping as AddStyleText; a value outside 0 to 2
            ' keeps code 76.
            Select Case udtText.Justify
                Case 0
                    lJust = 76
                Case 1
                    lJust = 82
                Case 2
                    lJust = 67
            End Select
            gActiveCAD.SetTextJustification(-1, lJust)

            ' The notes always start at X = -10 and at the Y passed in; for example, a dLocation
            ' of -12.5 puts the text at (-10, -12.5).
            bpIns.X = -10
            bpIns.Y = dLocation
            sText = "Notes: " & udtStyle.Notes
            AddTextBP(bpIns, sText)

            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextJustification(-1, 76)
            gActiveCAD.SetLayer(-1, 46)

            ' Unlike AddStyleText, this routine redraws the view itself, so the note shows without
            ' the caller redrawing.
            gActiveCAD.RedrawTool()

        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try

    End Sub

    ''' <summary>
    ''' Erases everything on layer 21, the layer AddStyleText and PrintStyleNotes write to. The
    ''' filter limits SelectAll to that layer, and it is reset and switched off on both paths so
    ''' later selections see every layer again.
    ''' </summary>
    Friend Sub EraseStyleText()
        gActiveCAD.DeSelectAll()
        Dim bHasData As Boolean = gActiveCAD.GetLayerHasData(21)
        If bHasData Then
            gActiveCAD.SetSelectionFilter(-1, 21, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected() Then
                gActiveCAD.EraseSelected()
            End If
        End If
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()
    End Sub

    ''' <summary>
    ''' Gathers the layer-21 text into one symbol named "StyleText" so it moves as a unit, and
    ''' UnGroupStyleText takes it apart. SetDoNotExplodeDef runs whenever the layer has data, even
    ''' if the selection turned out empty, and the command label is cleared at the end.
    ''' </summary>
    Friend Sub GroupStyleText()
        Dim sNewName As String
        Dim bHasData As Boolean
        Dim bOk As Boolean

        sNewName = "StyleText"
        gActiveCAD.DeSelectAll()
        bHasData = gActiveCAD.GetLayerHasData(21)
        If bHasData Then
            gActiveCAD.SetSelectionFilter(-1, 21, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            gActiveCAD.SetLayer(-1, 21)
            If gActiveCAD.IsAnythingSelected() Then
                bOk = gActiveCAD.SymbolCreateAutoRefPoint(sNewName)
            End If
            gActiveCAD.SetDoNotExplodeDef(sNewName, False)
        End If
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()
        lblCmd.Text = ""
    End Sub

    ''' <summary>
    ''' Explodes the grouped layer-21 text back into single objects. It then purges erased objects
    ''' and unloads symbol definitions left without instances, so the drawing carries no leftover
    ''' definition.
    ''' </summary>
    Friend Sub UnGroupStyleText()
        gActiveCAD.DeSelectAll()
        Dim bHasData As Boolean = gActiveCAD.GetLayerHasData(21)
        If bHasData Then
            gActiveCAD.SetSelectionFilter(-1, 21, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected() Then
                gActiveCAD.ExplodeTool()
                gActiveCAD.PurgeErased()
                gActiveCAD.UnloadUnusedSymbolDefinitions()
            End If
        End If
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()
        lblCmd.Text = ""
    End Sub

    'Sets the UIDS (UniqueIDs) for a pattern piece before converting it to a symbol.
    'The UID is the piece number plus 10 followed by the layer index.
    'Objects on layer 49 are moved to layer 1.
    Friend Sub SetUIDS()

        Dim lUID As Integer
        Dim llHandle As Long
        Dim iNumObjects As Integer
        Dim i As Integer
        Dim lOnLayer As Long
        Dim p As Integer

        llHandle = -1

        Try
            iNumObjects = 0
            ' The loop runs exactly GetSelectionCount times and steps with NextSelected, so the
            ' objects must be selected before the call and the selection must not change during
            ' it.
            iNumObjects = CInt(gActiveCAD.GetSelectionCount)

            gActiveCAD.FirstSelected(llHandle)
            For i = 0 To iNumObjects - 1
                p = giPieceCounter + 10
                lOnLayer = gActiveCAD.GetLayerIndex(llHandle)

                If lOnLayer = 49 Then
                    gActiveCAD.SetLayer(llHandle, 1)
                    lOnLayer = 1
                End If

                ' The UID is built by joining digit strings, not by arithmetic. With
                ' giPieceCounter 3, an object on layer 5 gets 135 and one moved from layer 49 gets
                ' 131; readers take the piece from the first two digits.
                lUID = CInt(CStr(p) & CStr(lOnLayer))
                gActiveCAD.SetXData(llHandle, 0, lUID)
                gActiveCAD.NextSelected(llHandle)
            Next

        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try

    End Sub

    'This function checks the current CAD file for objects other than symbols.
    'It returns True if such an object lies on a visible layer.
    Friend Function CheckForSymbols() As Boolean
        Dim bOk As Boolean
        Dim llHandle As Long
        Dim iType As Long
        Dim lLayerIndex As Long

        llHandle = -1

        Try
            ' Returns False when the drawing is empty, when every object is a symbol, or when
            ' every non-symbol lies on a hidden layer. The walk stops at the first non-symbol on a
            ' displayed layer, and an error reported through GeneralError also leaves the result
            ' False.
            CheckForSymbols = False
            bOk = gActiveCAD.First(llHandle)
            While bOk
                iType = gActiveCAD.GetKind(llHandle)
                If Not iType = eCameoObjects.cpSymbol Then
                    lLayerIndex = gActiveCAD.GetLayerIndex(llHandle)
                    If gActiveCAD.GetLayerDisplay(lLayerIndex) Then
                        CheckForSymbols = True
                        Exit Function
                    End If
                End If
                bOk = gActiveCAD.Next(llHandle)
            End While

        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try

    End Function

    'Gets the symbol name of the first selected object if it is a symbol.
    Friend Sub GetSymbolSelected()
        Dim llHandle As Long
        Dim iType As Long
        Dim bOk As Boolean

        llHandle = -1
        Try
            ' Only the first selected object is examined, and its symbol name is fetched only when
            ' its kind is a symbol.
            bOk = gActiveCAD.FirstSelected(llHandle)
            iType = gActiveCAD.GetKind(llHandle)
            If iType = eCameoObjects.cpSymbol Then
                gActiveCAD.GetSymbolName(llHandle)
            End If

        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try
    End Sub

    'Groups the selected objects into a symbol with a unique name and places
    'the symbol on the blocks layer.
    Friend Sub CreateLayoutBlocks()
        Dim bOk As Boolean
        Dim sNewName As String
        Dim sMsg As String
        Dim lEHandle As Long

        lEHandle = -1

        Try
            ' A new unique symbol name is requested before the selection is checked, so each call
            ' asks for a name even when nothing gets grouped.
            sNewName = gActiveCAD.GetNewUniqueSymbolName()

            If gActiveCAD.IsAnythingSelected() Then
                bOk = gActiveCAD.SymbolCreateAutoRefPoint(sNewName)
                If bOk = False Then
                    sMsg = "Objects were not grouped.  Please try again."
                    CustomBox(sMsg, eMsgType.eOkayOnly)
                    glCurrUserTool = 0
                Else
                    ' The last entity in the drawing is taken to be the symbol just created. It is
                    ' selected and moved to layer 88, and that layer is switched on so the new
                    ' block can be seen.
                    bOk = gActiveCAD.Last(lEHandle)
                    bOk = gActiveCAD.SetSelected(lEHandle, True)
                    gActiveCAD.SetLayer(lEHandle, 88)
                    gActiveCAD.SetLayerDisplay(88, True)
                    gActiveCAD.RedrawTool()
                End If
            End If

            ' Whether grouping worked, failed or was skipped, the selection is cleared, the
            ' pending command and active tool are cancelled, and glCurrUserTool returns to 0.
            bOk = gActiveCAD.DeSelectAll()
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            glCurrUserTool = 0

        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try

    End Sub

    'Creates a symbol for each pattern piece from the objects whose UID belongs to that piece.
    Friend Sub CreateCustomBlocks()
        Dim bOk As Boolean
        Dim i As Integer
        Dim sNewName As String
        Dim iUID, iPieceUID As Integer
        Dim llHandle As Long
        Dim bStatus As Boolean
        Dim s As Integer

        Try
            ' The control is hidden during the bulk selection and symbol building and shown again
            ' after the final zoom and redraw. Erased objects are purged and unused definitions
            ' unloaded first, so the walk below meets only live objects.
            CType(gActiveCAD, Control).Visible = False
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            bOk = gActiveCAD.First(glEHandle)
            gActiveCAD.SetLayer(-1, 0)

            For i = 0 To udtPatterns.NumPieces - 1
                Call gActiveCAD.DeSelectAll()
                bOk = gActiveCAD.First(glEHandle)
                While bOk
                    ' The first two digits of each positive UID give the piece; for example, UID
                    ' 1352 yields 13, which matches piece index 3. This split works only while the
                    ' piece index plus 10 stays two digits, that is, for indexes 0 to 89.
                    iUID = CInt(gActiveCAD.GetXData(glEHandle, 0))
                    If iUID > 0 Then
                        s = CInt(Mid(CStr(iUID), 1, 2))
                        If s = i + 10 Then
                            bOk = gActiveCAD.SetSelected(glEHandle, True)
                            iPieceUID = iUID
                        End If
                    End If
                    bOk = gActiveCAD.Next(glEHandle)
                End While

                ' Each piece's symbol is named from PieceNames by index. The last entity is taken
                ' as that symbol and gets the UID of the piece's last matched object in slot 0,
                ' and 50 + giEditSizeLayer in slot 4, the slot EraseLayers checks.
                sNewName = udtPatterns.PieceNames(i)
                bOk = gActiveCAD.SymbolCreateAutoRefPoint(sNewName)
                gActiveCAD.SetDoNotExplodeDef(sNewName, False)

                gActiveCAD.Last(llHandle)
                gActiveCAD.SetCurrentEntity(llHandle)
                bStatus = gActiveCAD.SetXData(llHandle, 0, iPieceUID)
                bStatus = gActiveCAD.SetXData(llHandle, 4, 50 + giEditSizeLayer)
            Next
            '--- Pieces are now defined as blocks/symbols
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            CType(gActiveCAD, Control).Visible = True
        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try


    End Sub

    'Ungroups the pieces in a pattern and resets the unique ids of the pieces
    'from giPieceIndexDeleted through giPrevPieceNum.
    Friend Sub ResetUIDS()
        Dim bOk As Boolean
        Dim i As Integer
        Dim iUID As Integer
        Dim iPartOfPiece As Integer
        Dim llHandle As Long
        Dim s As Integer
        Dim t As Integer
        Dim lSetUID As Integer
        Dim lOnLayer As Long

        llHandle = -1

        Try
            CType(gActiveCAD, Control).Visible = False
            ' Every symbol is exploded first, so piece objects can be found and selected one by
            ' one by their UID.
            gActiveCAD.SelectAll()
            gActiveCAD.ExplodeTool()
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            gActiveCAD.DeSelectAll()

            ' Pieces giPieceIndexDeleted through giPrevPieceNum have their prefix t + 10 replaced
            ' by t + 9, keeping the layer part; with t = 4, UID 145 becomes 135. A renumbered
            ' object's prefix is below the one the next pass looks for, so no object is shifted
            ' twice.
            For t = giPieceIndexDeleted To giPrevPieceNum
                bOk = gActiveCAD.First(llHandle)
                While bOk
                    iUID = CInt(gActiveCAD.GetXData(llHandle, 0))
                    If iUID > 0 Then
                        iPartOfPiece = CInt(Mid(CStr(iUID), 1, 2))
                        If iPartOfPiece = t + 10 Then
                            bOk = gActiveCAD.SetSelected(llHandle, True)
                        End If
                    End If
                    bOk = gActiveCAD.Next(llHandle)
                End While

                ' The rewrite walks exactly the selection count with FirstSelected and
                ' NextSelected. The selection is cleared after each piece, so the next pass starts
                ' empty.
                If gActiveCAD.IsAnythingSelected = True Then
                    s = CInt(gActiveCAD.GetSelectionCount)

                    bOk = gActiveCAD.First(llHandle)
                    bOk = gActiveCAD.FirstSelected(llHandle)
                    For i = 0 To s - 1
                        lSetUID = t - 1 + 10
                        lOnLayer = gActiveCAD.GetLayerIndex(llHandle)
                        iUID = CInt(CStr(lSetUID) & CStr(lOnLayer))
                        bOk = gActiveCAD.SetXData(llHandle, 0, iUID)
                        bOk = gActiveCAD.NextSelected(llHandle)
                    Next
                End If
                bOk = gActiveCAD.DeSelectAll
            Next

            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            CType(gActiveCAD, Control).Visible = True
        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try


    End Sub

    'Locates and changes the text height of all item on the RULES layer that are text.
    Friend Sub ChangeRuleTextHeight(ByVal dTextHeight As Double)
        Dim bOk As Boolean
        Dim llHandle As Long
        Dim iType As Long

        llHandle = -1

        ' The whole routine is skipped when layer 47 holds no data. Otherwise layer 47 becomes
        ' current, the filter limits SelectAll to it, and only objects of text kind get the new
        ' height; everything else on the layer is left alone.
        If gActiveCAD.GetLayerHasData(47) Then
            gActiveCAD.SetLayer(-1, 47)
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, 47, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected Then
                bOk = gActiveCAD.FirstSelected(llHandle)
                While bOk
                    iType = gActiveCAD.GetKind(llHandle)
                    If iType = eCameoObjects.cpText Then
                        gActiveCAD.SetTextHeight(llHandle, dTextHeight)
                    End If
                    bOk = gActiveCAD.NextSelected(llHandle)
                End While
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
        End If

    End Sub

    'Erases all data on the RULES layer
    Friend Sub EraseRulesLayer()
        Dim bOk As Boolean
        ' This follows the same filter-and-select steps as ChangeRuleTextHeight, purges the erased
        ' objects at once, and leaves layer 47 as the current layer.
        If gActiveCAD.GetLayerHasData(47) Then
            gActiveCAD.SetLayer(-1, 47)
            gActiveCAD.ClearSelectionFilter()
            bOk = gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, 47, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected() Then
                bOk = gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
            End If
            bOk = gActiveCAD.DeSelectAll()
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
        End If
    End Sub

    'Erases all objects whose size layer (XData 4) lies outside 50 to 69.
    Friend Sub EraseLayers()
        Dim bOk As Boolean
        Dim llHandle As Long
        Dim iLayer As Long

        llHandle = 0

        Try
            ' Walks every object in the drawing, not just the selection, and selects those whose
            ' slot-4 value is below 50 or above 69; for example, 49 and 70 are erased while 50
            ' through 69 are kept. The selection is not cleared first, so anything already
            ' selected is erased too.
            bOk = gActiveCAD.First(llHandle)
            gActiveCAD.GetKind(llHandle)

            While bOk
                iLayer = gActiveCAD.GetXData(llHandle, 4)
                If iLayer < 50 Or iLayer > 69 Then
                    bOk = gActiveCAD.SetSelected(llHandle, True)
                End If
                bOk = gActiveCAD.Next(llHandle)
            End While

            If gActiveCAD.IsAnythingSelected() Then
                gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
            End If

        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try

    End Sub

    'Sets the measurement field on the main toolbar
    Friend Sub GetSelectedLengths()
        Dim llHandle As Long
        Dim i As Integer
        Dim iNumObjects As Integer
        Dim iType As Long
        Dim iLayer As Long
        Dim iSize As Long
        Dim iUID As Long
        Dim dLineLength As Double
        Dim dArcLength As Double
        Dim bpP1 As Point2d
        Dim bpP2 As Point2d
        Dim bpP3 As Point2d
        Dim dTotalLength As Double = 0
        Dim sType As String = ""

        llHandle = -1
        iType = 0
        dLineLength = 0
        dArcLength = 0
        dTotalLength = 0
        ' Sums lengths over the selection: lines use LINELENGTH on points 0 and 1, arcs use
        ' LENGTHOFARC on points 0, 1 and 2, and every other kind adds 0.
        iNumObjects = CInt(gActiveCAD.GetSelectionCount)
        gActiveCAD.FirstSelected(llHandle)

        For i = 0 To iNumObjects - 1
            iType = gActiveCAD.GetKind(llHandle)
            iLayer = gActiveCAD.GetLayer(llHandle)
            iUID = gActiveCAD.GetXData(llHandle, 0)
            iSize = gActiveCAD.GetXData(llHandle, 4)
            gActiveCAD.GetPoint(llHandle, 0, bpP1.X, bpP1.Y)
            gActiveCAD.GetPoint(llHandle, 1, bpP2.X, bpP2.Y)

            If iType = eCameoObjects.cpLine Then
                dLineLength = LINELENGTH(bpP1, bpP2)
                dArcLength = 0
                sType = "Line"
            ElseIf iType = eCameoObjects.cpArc Then
                gActiveCAD.GetPoint(llHandle, 2, bpP3.X, bpP3.Y)
                dArcLength = LENGTHOFARC(bpP1, bpP2, bpP3)
                dLineLength = 0
                sType = "Arc"
            Else
                dLineLength = 0
                dArcLength = 0
            End If

            dTotalLength = dTotalLength + dLineLength + dArcLength
            gActiveCAD.NextSelected(llHandle)

        Next

        ' Type, layer, size and UID come from the last selected object, and sType keeps the last
        ' line or arc seen; for example, a line of 2.5 followed by an arc of 1.25 shows "Arc
        ' 3.75". With nothing selected, the type is empty and the total is 0.
        frmGradeStyle.lblMeasure.Caption = sType & "   " & Math.Round(dTotalLength, 3).ToString + " Layer: " & iLayer & " Size: " & iSize & " UID: " & iUID


    End Sub

    'This function is called from the Convert menu. It redefines the working CAD file,
    'maintaining the point locations, as a graded CAD file.
    Friend Sub CreateGradedBlocks()
        Dim bStatus As Boolean
        Dim s As Integer
        Dim p As Integer
        Dim sNewName As String
        Dim lUID As Long
        Dim iCompare As Integer
        Dim llHandle As Long
        Dim lHandle As Long
        llHandle = -1
        lHandle = -1

        Try
            CType(gActiveCAD, Control).Visible = False
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            ' For each size s and piece p, objects are selected when the first four digits of
            ' their UID equal p + 10 followed by 50 + s; for example, piece 2 and size 1 match
            ' UIDs beginning 1251. UIDs of three digits or fewer are skipped, and the
            ' Integer-to-String comparison relies on Option Strict Off conversion.
            For s = 0 To udtRuleTable.SizeCount - 1
                For p = 0 To udtPatterns.NumPieces - 1
                    bStatus = gActiveCAD.First(llHandle)
                    While bStatus
                        lUID = CInt(gActiveCAD.GetXData(llHandle, 0))
                        If Len(CStr(lUID)) > 3 Then
                            iCompare = CInt(Mid(CStr(lUID), 1, 4))
                            If iCompare = CStr(p + 10) & CStr(50 + s) Then
                                gActiveCAD.SetSelected(llHandle, True)
                            End If
                        End If
                        ' This makes 50 + s the current layer while that size's symbols are built:
                        ' 50 for the first size, 51 for the next, and so on.
                        gActiveCAD.SetLayer(-1, 50 + s)
                        bStatus = gActiveCAD.Next(llHandle)
                    End While

                    ' Symbol names join the piece name and the size name, so piece "Front" in size
                    ' "10" gives "Front10". A symbol is created only when something matched.
                    sNewName = udtPatterns.PieceNames(p) & udtRuleTable.Sizes(s)
                    If gActiveCAD.IsAnythingSelected() Then
                        bStatus = gActiveCAD.SymbolCreateAutoRefPoint(sNewName)
                    End If

                    bStatus = gActiveCAD.Last(lHandle)
                    gActiveCAD.SetDoNotExplodeDef(sNewName, False)
                Next
            Next

            ' Each size layer that received data is renamed "Size_" plus its size name; for
            ' example, layer 51 for size "12" becomes "Size_12".
            For s = 0 To udtRuleTable.SizeCount - 1
                If gActiveCAD.GetLayerHasData(50 + s) Then
                    bStatus = gActiveCAD.SetLayerName(50 + s, "Size_" & udtRuleTable.Sizes(s))
                End If
            Next
            gActiveCAD.DeSelectAll()
            CType(gActiveCAD, Control).Visible = True
            gActiveCAD.RedrawTool()

        Catch excep As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, excep)
        End Try

    End Sub

    'Returns the line type for a size index when line types are used.
    Friend Function SetLineType(ByVal i As Long) As Long

        ' Size indexes i and i + 10 share a line type, so sizes 0 to 9 and 10 to 19 repeat the
        ' same ten codes. With gbUseLineTypes off every size gets 0, and with it on an index
        ' outside 0 to 19 also falls through to the default 0.
        If gbUseLineTypes Then
            Select Case i
                Case 0, 10
                    Return 0
                Case 1, 11
                    Return 8
                Case 2, 12
                    Return 10
                Case 3, 13
                    Return 38
                Case 4, 14
                    Return 25
                Case 5, 15
                    Return 3
                Case 6, 16
                    Return 47
                Case 7, 17
                    Return 44
                Case 8, 18
                    Return 12
                Case 9, 19
                    Return 14
            End Select
        Else
            Return 0
        End If

    End Function

    'Returns the line style index for the line type of the current object.
    Friend Function GetLineStyle() As Integer

        ' Maps Obj's style value to an index from 0 to 7. A style not listed returns the default
        ' 0, the same result as style 0.
        Select Case Obj.Style
            Case 0
                Return 0
            Case 18
                Return 1
            Case 38
                Return 2
            Case 41
                Return 3
            Case 44
                Return 4
            Case 47
                Return 5
            Case 37
                Return 6
            Case 26
                Return 7
        End Select

    End Function

    'Obtains the base CAD layer for the entity
    Friend Function GetLayerFromType() As Integer
        ' Paired types collapse to one layer: 0 and 14 go to 14, 2 and 8 to 8, and 3 and 11 to 11,
        ' while 1 stays 1.
        Select Case Obj.Type
            Case 0, 14
                Return 14
            Case 1
                Return 1
            Case 2, 8
                Return 8
            Case 3, 11
                Return 11
            Case 4
            Case 5
            Case 6
            Case 7
        End Select

    End Function

    'Gets the number only from a rule beginning with a Base Size
    Friend Function GetPointGradeRule(ByVal sRule As String) As Integer
        Try
            If sRule <> "" Then
                Dim i As Integer
                Dim sSub As String = ""
                ' The number is taken from the start of the rule up to and including the first
                ' space, so "3 BASE" gives "3 ", which CInt reads as 3. An empty rule returns 0
                ' without converting. A rule with no space gives an empty substring that CInt
                ' rejects, and that error goes to GeneralError with 0 returned.
                i = sRule.IndexOf(" ")
                sSub = Mid(sRule, 1, i + 1)
                Return CInt(sSub)
            End If
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Function

End Module
