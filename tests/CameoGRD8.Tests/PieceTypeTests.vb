Imports Xunit

Public Class PieceTypeTests
    <Fact>
    Public Sub LoadPieceTypesSetsTheCategoryAndFillsTheComboForItsGarmentType()
        ' A new, disabled combo lets the test see that LoadPieceTypes enables it.
        Cameo8.modControls.cboPieceType = New DevExpress.XtraEditors.ComboBoxEdit With {.Enabled = False}
        CameoGRD8.modStructures.udtStyle.sGarmentType = "Skirt"
        Cameo8.modPieceTypeComboBoxes.LoadPieceTypes()
        Assert.Equal(8, CameoGRD8.modStructures.udtStyle.iGarmentType)
        Assert.Contains("Waistband", Cameo8.modControls.cboPieceType.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString))
        Assert.True(Cameo8.modControls.cboPieceType.Enabled)

        ' A new combo again, so items from the Skirt call are not counted. Cape still sets
        ' category 8, and its list includes Pant Front.
        Cameo8.modControls.cboPieceType = New DevExpress.XtraEditors.ComboBoxEdit()
        CameoGRD8.modStructures.udtStyle.sGarmentType = "Cape"
        Cameo8.modPieceTypeComboBoxes.LoadPieceTypes()
        Assert.Equal(8, CameoGRD8.modStructures.udtStyle.iGarmentType)
        Assert.Contains("Pant Front", Cameo8.modControls.cboPieceType.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString))
    End Sub
End Class
