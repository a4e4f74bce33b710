Public Class frmHlavniNew

    Sub NastavScroll()
        If DGV.Rows.Count > 0 Then DGV.FirstDisplayedScrollingRowIndex = 0
    End Sub
End Class
