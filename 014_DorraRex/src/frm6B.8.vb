' Gives the form's buttons a hover highlight and moves input along after a dropdown choice in the
' spread grids. Each action button takes the BackgroundImage held by btnGreen while the pointer
' rests on it and the one held by btnViolet when the pointer leaves. Those two controls serve here
' only as image sources, so their images must stay set. The Print button runs preview6B under a
' wait cursor. Each listed spread control queues a Tab keystroke whenever one of its combo editors
' closes.
Partial Public Class frm6B
    Inherits System.Windows.Forms.Form

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Cursor = Cursors.WaitCursor
        preview6B()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ' MouseHover fires only once the pointer has paused over the button, not when it first
        ' enters, so the green image appears after a short delay rather than at once.
        btnSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        ' Leaving always sets the violet image, so whatever image the button had before the first
        ' hover is replaced by btnViolet's from then on.
        btnSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnValidate_MouseHover(sender As Object, e As EventArgs) Handles btnValidate.MouseHover
        btnValidate.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnValidate_MouseLeave(sender As Object, e As EventArgs) Handles btnValidate.MouseLeave
        btnValidate.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnPrint_MouseHover(sender As Object, e As EventArgs) Handles btnPrint.MouseHover
        btnPrint.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs) Handles btnPrint.MouseLeave
        btnPrint.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        btnPreview.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        btnPreview.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnImportXML_MouseHover(sender As Object, e As EventArgs) Handles btnImportXML.MouseHover
        btnImportXML.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnImportXML_MouseLeave(sender As Object, e As EventArgs) Handles btnImportXML.MouseLeave
        btnImportXML.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnGenerateXMl_MouseHover(sender As Object, e As EventArgs) Handles btnGenerateXMl.MouseHover
        btnGenerateXMl.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnGenerateXMl_MouseLeave(sender As Object, e As EventArgs) Handles btnGenerateXMl.MouseLeave
        btnGenerateXMl.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ' __________________________________ TAB KEY DOWN ON DROP_DOWN_______________________________________________'

    Private Sub spr4raw_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr4raw.ComboCloseUp
        ' SendKeys.Send queues a Tab to the active window, so the grid receives it as if the user
        ' pressed Tab right after closing the dropdown. The six handlers below repeat this for
        ' their own grids.
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub spr4by_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr4by.ComboCloseUp
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub spr4finished_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr4finished.ComboCloseUp
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub spr7_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr7.ComboCloseUp
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub spr8i_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr8i.ComboCloseUp
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub spr8ii_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr8ii.ComboCloseUp
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub spr11a_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr11a.ComboCloseUp
        ' This is the last grid given the behaviour; a spread control without such a handler
        ' leaves focus in the cell after its dropdown closes.
        SendKeys.Send("{TAB}")
    End Sub

End Class
