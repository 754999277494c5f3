' Fills a piece-type combo for the garment type given on the command line and prints the result.
Module Program
    Sub Main(ByVal args() As String)
        Cameo8.modControls.cboPieceType = New DevExpress.XtraEditors.ComboBoxEdit()
        CameoGRD8.modStructures.udtStyle.sGarmentType = args(0)
        Cameo8.modPieceTypeComboBoxes.LoadPieceTypes()
        Console.WriteLine("Category: " & CameoGRD8.modStructures.udtStyle.iGarmentType)
        For Each sItem As Object In Cameo8.modControls.cboPieceType.Properties.Items
            Console.WriteLine(sItem)
        Next
    End Sub
End Module
