Module modControls
    ''' <summary>
    ''' The piece-type dropdown of the style screen, which points it at its own combo.
    ''' </summary>
    Friend cboPieceType As DevExpress.XtraEditors.ComboBoxEdit
End Module
