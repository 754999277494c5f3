' Sets up the create-table form on load: applies the global skin, builds its control arrays and,
' when a global body type is stored, selects it and fills the dependent lists, all while
' bIsLoading is True.
Option Explicit On

Imports DevExpress.XtraEditors


Partial Public Class frmCreateMGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmCreateMGRTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            gsFormFlag = "frmCreateMGRTable"

            LoadCreateMGRTableControlArrays()

            ' A BodyType of -1 leaves the combo unset and skips the dependent lists.
            If udtGlobal.BodyType <> -1 Then

                cmbBodyType.SelectedIndex = udtGlobal.BodyType
                bBodyTypeClickedFlag = True

            End If

            If bBodyTypeClickedFlag = True Then

                LoadMGRRuleTablesListBox()
                LoadSizeRangesComboBox()
                LoadBaseMeasurementsComboBox()

            End If

            txtTableName.Focus()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Runs even after an error, so bIsLoading never stays True.
            bIsLoading = False
        End Try

    End Sub

End Class
