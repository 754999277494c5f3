''' <summary>
''' Fills the piece-type combo box for the current style and records a numeric garment code on the
''' shared style record. LoadPieceTypes reads udtStyle.sGarmentType, writes the matching code into
''' udtStyle.iGarmentType, calls LoadPieceIDCombo to append a fixed list of piece names chosen from
''' the same string, and then enables cboPieceType. Both methods share udtStyle and cboPieceType,
''' which live outside this module, so sGarmentType must be set before LoadPieceTypes runs. Any
''' exception raised while mapping or filling goes to GeneralError, and the combo's Enabled state is
''' then left as it was.
''' </summary>
Module modPieceTypeComboBoxes


    ''' <summary>
    ''' Entry point for a style: it sets the garment code, fills the combo and enables it, in that
    ''' order. For example, sGarmentType "Jumpsuit" gives iGarmentType 6 and 34 combo entries.
    ''' </summary>
    Friend Sub LoadPieceTypes()
        Try
            ' These groups mirror the ones in LoadPieceIDCombo, with two differences: Skirt and
            ' Pants share one piece list there but get separate codes 8 and 9 here, and Bra and
            ' Corset have a piece list there but no code here.
            Select Case udtStyle.sGarmentType
                Case "Blouse", "Shirt", "Sheath"
                    udtStyle.iGarmentType = 1
                Case "Dress", "Jacket"
                    udtStyle.iGarmentType = 3
                Case "Bodysuit", "Coverall", "Jumpsuit"
                    udtStyle.iGarmentType = 6
                Case "Skirt"
                    udtStyle.iGarmentType = 8
                Case "Pants"
                    udtStyle.iGarmentType = 9
                Case "Leotard"
                    udtStyle.iGarmentType = 11
                ' An unlisted type, including Bra and Corset, leaves iGarmentType at whatever
                ' value it already held, so a code set for an earlier style can remain.
                Case Else
                    ' Just in case there is some other style type
            End Select
            
            ' The combo is filled before it is enabled, so the user never gets an enabled but
            ' empty list. If filling throws, the Enabled step is skipped and control goes to the
            ' handler.
            LoadPieceIDCombo()

            cboPieceType.Enabled = True
            
            Exit Try
        Catch exError As Exception
            ' Reports the failure under this method's name. LoadPieceIDCombo has no handler of its
            ' own, so its exceptions also arrive here when it is called from LoadPieceTypes.
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, exError)
        End Try
    End Sub


    ''' <summary>
    ''' Entries are appended without clearing Items first, so calling this again for the same style
    ''' adds the whole list a second time; a reload needs the items cleared beforehand. It only
    ''' reads sGarmentType, never touches iGarmentType, and the entries show in the order they are
    ''' added.
    ''' </summary>
    Friend Sub LoadPieceIDCombo()
        'This procedure loads the cboPieceType combo with the appropriate piece types

        Select Case udtStyle.sGarmentType

            ' 15 entries for Bra and Corset, including the right and left cup pieces that no other
            ' group offers, and no sleeves, collars or facings.
            Case "Bra", "Corset"
                With cboPieceType.Properties.Items
                    .Add("Front")
                    .Add("Side Front")
                    .Add("Back")
                    .Add("Side Back")
                    .Add("Side Panel")
                    .Add("Upper Cup")
                    .Add("Lower Cup")
                    .Add("Upper Cup Right")
                    .Add("Upper Cup Left")
                    .Add("Lower Cup Right")
                    .Add("Lower Cup Left")
                    .Add("Center Piece")
                    .Add("Back")
                    .Add("Band")
                    .Add("Strap")
                End With

            ' 31 entries: body, kimono and raglan pieces, sleeves, placket, cuff, collars, hood,
            ' facings, yokes and applied pockets, with no waistband, skirt or inset pocket pieces.
            Case "Shirt", "Blouse", "Sheath"
                With cboPieceType.Properties.Items
                    .Add("Front")
                    .Add("Side Front")
                    .Add("Back")
                    .Add("Side Back")
                    .Add("Side Panel")
                    .Add("Kimono Front")
                    .Add("Kimono Side Front")
                    .Add("Kimono Back")
                    .Add("Kimono Side Back")
                    .Add("Raglan Front")
                    .Add("Raglan Side Panel")
                    .Add("Raglan Side Front")
                    .Add("Raglan Back")
                    .Add("Raglan Side Back")
                    .Add("One Piece Sleeve")
                    .Add("Two Piece Sleeve")
                    .Add("Raglan Sleeve")
                    .Add("Placket")
                    .Add("Cuff")
                    .Add("Straight Collar")
                    .Add("Flat Collar")
                    .Add("Hood")
                    .Add("Front Neck Facing")
                    .Add("Back Neck Facing")
                    .Add("Front Arm Facing")
                    .Add("Back Arm Facing")
                    .Add("Yoke Front")
                    .Add("Yoke Back")
                    .Add("Upper Applied Pocket")
                    .Add("Lower Applied Pocket")
                    .Add("Shoulder Strap")
                End With

            ' The same 31 entries as the shirt group, with Crotch Panel added after Side Panel,
            ' giving 32.
            Case "Leotard"
                With cboPieceType.Properties.Items
                    .Add("Front")
                    .Add("Side Front")
                    .Add("Back")
                    .Add("Side Back")
                    .Add("Side Panel")
                    .Add("Crotch Panel")
                    .Add("Kimono Front")
                    .Add("Kimono Side Front")
                    .Add("Kimono Back")
                    .Add("Kimono Side Back")
                    .Add("Raglan Front")
                    .Add("Raglan Side Panel")
                    .Add("Raglan Side Front")
                    .Add("Raglan Back")
                    .Add("Raglan Side Back")
                    .Add("One Piece Sleeve")
                    .Add("Two Piece Sleeve")
                    .Add("Raglan Sleeve")
                    .Add("Placket")
                    .Add("Cuff")
                    .Add("Straight Collar")
                    .Add("Flat Collar")
                    .Add("Hood")
                    .Add("Front Neck Facing")
                    .Add("Back Neck Facing")
                    .Add("Front Arm Facing")
                    .Add("Back Arm Facing")
                    .Add("Yoke Front")
                    .Add("Yoke Back")
                    .Add("Upper Applied Pocket")
                    .Add("Lower Applied Pocket")
                    .Add("Shoulder Strap")
                End With

            ' 40 entries: the first 28 of the shirt group, then peplum, skirt and waistband
            ' pieces, both applied and inset pockets, and Shoulder Strap last.
            Case "Dress", "Jacket"
                With cboPieceType.Properties.Items
                    .Add("Front")
                    .Add("Side Front")
                    .Add("Back")
                    .Add("Side Back")
                    .Add("Side Panel")
                    .Add("Kimono Front")
                    .Add("Kimono Side Front")
                    .Add("Kimono Back")
                    .Add("Kimono Side Back")
                    .Add("Raglan Front")
                    .Add("Raglan Side Panel")
                    .Add("Raglan Side Front")
                    .Add("Raglan Back")
                    .Add("Raglan Side Back")
                    .Add("One Piece Sleeve")
                    .Add("Two Piece Sleeve")
                    .Add("Raglan Sleeve")
                    .Add("Placket")
                    .Add("Cuff")
                    .Add("Straight Collar")
                    .Add("Flat Collar")
                    .Add("Hood")
                    .Add("Front Neck Facing")
                    .Add("Back Neck Facing")
                    .Add("Front Arm Facing")
                    .Add("Back Arm Facing")
                    .Add("Yoke Front")
                    .Add("Yoke Back")

                    .Add("Peplum Front")



                    .Add("Peplum Back")
                    .Add("Skirt Front")
                    .Add("Skirt Side Front")
                    .Add("Skirt Back")
                    .Add("Skirt Side Back")
                    .Add("Waistband")
                    .Add("Upper Applied Pocket")
                    .Add("Lower Applied Pocket")
                    .Add("Upper Inset Pocket")
                    .Add("Under Inset Pocket")
                    .Add("Shoulder Strap")
                End With

            ' 34 entries: the shirt group's list with Waistband and the two inset pocket pieces
            ' added before Shoulder Strap.
            Case "Bodysuit", "Coverall", "Jumpsuit"
                With cboPieceType.Properties.Items
                    .Add("Front")
                    .Add("Side Front")
                    .Add("Back")
                    .Add("Side Back")
                    .Add("Side Panel")
                    .Add("Kimono Front")
                    .Add("Kimono Side Front")
                    .Add("Kimono Back")
                    .Add("Kimono Side Back")
                    .Add("Raglan Front")
                    .Add("Raglan Side Panel")
                    .Add("Raglan Side Front")
                    .Add("Raglan Back")
                    .Add("Raglan Side Back")
                    .Add("One Piece Sleeve")
                    .Add("Two Piece Sleeve")
                    .Add("Raglan Sleeve")
                    .Add("Placket")
                    .Add("Cuff")
                    .Add("Straight Collar")
                    .Add("Flat Collar")
                    .Add("Hood")
                    .Add("Front Neck Facing")
                    .Add("Back Neck Facing")
                    .Add("Front Arm Facing")
                    .Add("Back Arm Facing")
                    .Add("Yoke Front")
                    .Add("Yoke Back")
                    .Add("Waistband")
                    .Add("Upper Applied Pocket")
                    .Add("Lower Applied Pocket")
                    .Add("Upper Inset Pocket")
                    .Add("Under Inset Pocket")
                    .Add("Shoulder Strap")
                End With

            ' 11 entries shared by Skirt and Pants: body pieces, Waistband, waist facings, a
            ' single Applied Pocket rather than upper and lower ones, and inset pockets, with no
            ' sleeves or collars.
            Case "Skirt", "Pants"
                With cboPieceType.Properties.Items
                    .Add("Front")
                    .Add("Side Front")
                    .Add("Back")
                    .Add("Side Back")
                    .Add("Side Panel")
                    .Add("Waistband")
                    .Add("Front Waist Facing")
                    .Add("Back Waist Facing")
                    .Add("Applied Pocket")
                    .Add("Upper Inset Pocket")
                    .Add("Under Inset Pocket")
                End With

            ' Fallback for any other garment string. It gives the widest list, 44 entries, which
            ' combines the top pieces with the pant, peplum, skirt and waistband pieces and every
            ' pocket type.
            Case Else
                ' Just in case there is some other style
                With cboPieceType.Properties.Items
                    .Add("Front")
                    .Add("Side Front")
                    .Add("Back")
                    .Add("Side Back")
                    .Add("Side Panel")
                    .Add("Kimono Front")
                    .Add("Kimono Side Front")
                    .Add("Kimono Back")
                    .Add("Kimono Side Back")
                    .Add("Raglan Front")
                    .Add("Raglan Side Panel")
                    .Add("Raglan Side Front")
                    .Add("Raglan Back")
                    .Add("Raglan Side Back")
                    .Add("One Piece Sleeve")
                    .Add("Two Piece Sleeve")
                    .Add("Raglan Sleeve")
                    .Add("Placket")
                    .Add("Cuff")
                    .Add("Straight Collar")
                    .Add("Flat Collar")
                    .Add("Hood")
                    .Add("Front Neck Facing")
                    .Add("Back Neck Facing")
                    .Add("Front Arm Facing")
                    .Add("Back Arm Facing")
                    .Add("Yoke Front")
                    .Add("Yoke Back")

                    ' Pant-prefixed pieces appear only in this fallback list. The Skirt and Pants
                    ' group above uses the plain Front, Side Front, Back and Side Back names
                    ' instead.
                    .Add("Pant Front")
                    .Add("Pant Side Front")
                    .Add("Pant Back")
                    .Add("Pant Side Back")
                    .Add("Peplum Front")
                    .Add("Peplum Back")
                    .Add("Skirt Front")
                    .Add("Skirt Side Front")
                    .Add("Skirt Back")
                    .Add("Skirt Side Back")
                    .Add("Waistband")
                    .Add("Upper Applied Pocket")
                    .Add("Lower Applied Pocket")
                    .Add("Upper Inset Pocket")
                    .Add("Under Inset Pocket")

                    ' Shoulder Strap closes this list as it does in every group except Bra and
                    ' Corset, where Strap sits in that place, and Skirt and Pants, which have no
                    ' strap at all.
                    .Add("Shoulder Strap")
                End With
        End Select

    End Sub

End Module
