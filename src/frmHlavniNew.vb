''' <summary>
''' Main window with two halves. The upper grid DGV lists local folders filled by NajitSouboryNEW,
''' and its column 4 holds 1 or 0 to mark a folder as chosen. On sending, each file of the chosen
''' folders is encrypted into the temp folder with c_passscrypt, uploaded under FTPserver &amp;
''' SmlouvaID, and its temporary copy is deleted. The lower half lists the vault folders in
''' lstTrezor and the files of the selected folder in DGV2. NactiTrezor fills the vault list when
''' the form is shown, and again after a send or a folder deletion, so the list follows the server.
''' </summary>
Public Class frmHlavniNew

    Sub NastavScroll()
        ' Row 0 does not exist in an empty grid, so the scroll is set only when there are rows.
        If DGV.Rows.Count > 0 Then DGV.FirstDisplayedScrollingRowIndex = 0
    End Sub

    Private Sub btnNajitN_Click(sender As Object, e As EventArgs) Handles btnNajitN.Click
        NajitSouboryNEW("btnNajitN", DGV)
    End Sub

    ''' <summary>
    ''' Both buttons share this handler, and the sender decides whether every row gets 1 or 0.
    ''' </summary>
    Private Sub btSelectAll_Click(sender As Object, e As EventArgs) Handles btSelectAll.Click, btZrusitAll.Click
        For Each radek As DataGridViewRow In DGV.Rows
            ' Integers 1 and 0 are what the painter, the click toggle and the send filter all
            ' compare against.
            radek.Cells(4).Value = If(sender Is btSelectAll, 1, 0)
        Next
    End Sub

    ' Sloupec výběru drží 1 a 0 (NajitSouboryNEW). Mono jeho TrueValue a FalseValue nezná, proto ho
    ' okno kreslí a přepíná samo.
    Private Sub DGV_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGV.CellPainting
        ' The header row (index -1) and the other columns keep the grid's own painting.
        If e.ColumnIndex <> 4 OrElse e.RowIndex < 0 Then Return
        e.PaintBackground(e.ClipBounds, False)
        ' The 13×13 box is centred with integer division; a cell at X=100 that is 60 wide puts the
        ' box at 100 + 47 \ 2 = 123.
        ControlPaint.DrawCheckBox(e.Graphics, e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2, 13, 13, If(e.Value = 1, ButtonState.Checked, ButtonState.Normal))
        ' Without Handled the grid would paint its default content over the box.
        e.Handled = True
    End Sub

    Private Sub DGV_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellClick
        ' Any value other than 1 becomes 1, so a click always flips the cell between the two
        ' states.
        If e.ColumnIndex = 4 AndAlso e.RowIndex >= 0 Then DGV.Rows(e.RowIndex).Cells(4).Value = If(DGV.Rows(e.RowIndex).Cells(4).Value = 1, 0, 1)
    End Sub

    Private Sub BtZasifrovatAodeslat_Click(sender As Object, e As EventArgs) Handles BtZasifrovatAodeslat.Click
        Dim odeslano As Integer = 0
        Dim vybrane = DGV.Rows.Cast(Of DataGridViewRow).Where(Function(radek) radek.Cells(4).Value = 1).ToList()
        PB1.Value = 0
        ' The progress maximum is the sum of column 3, the per-folder file count, and the bar
        ' moves one step per file sent.
        PB1.Maximum = vybrane.Sum(Function(radek) CInt(radek.Cells(3).Value))
        ' The user's root folder is created first; each chosen folder then goes directly under it
        ' by its name without diacritics, so a nested folder B ends up as SmlouvaID/B.
        FtpFolderCreate(FTPserver & SmlouvaID)
        For Each radek In vybrane
            Dim slozka As String = FTPserver & SmlouvaID & "/" & RemoveDiacritism(radek.Cells(1).Value)
            FtpFolderCreate(slozka)
            For Each soubor As String In IO.Directory.GetFiles(radek.Tag)
                ' The encrypted copy takes the file name plus "encrypt", e.g. a1.txt becomes
                ' a1.txtencrypt, and is uploaded under that name.
                Dim sifra As String = IO.Path.GetTempPath() & IO.Path.GetFileName(soubor) & "encrypt"
                Label4.Text = IO.Path.GetFileName(soubor)
                ' Lets the label repaint while the loop blocks the UI thread.
                Application.DoEvents()
                ZasifrujSoubor(soubor, sifra, c_passscrypt)
                ' Only successful uploads are counted; the temporary copy is deleted either way.
                If UploadFile(sifra, IO.Path.GetFileName(sifra), slozka & "/") Then odeslano += 1
                IO.File.Delete(sifra)
                PB1.Value += 1
            Next
        Next
        Label4.Text = ""
        txtStav.Text = "Zašifrováno a odesláno " & odeslano & " z " & PB1.Maximum & " souborů"
        NactiTrezor()
    End Sub

    ' Složky trezoru uživatele na FTP serveru.
    Sub NactiTrezor() Handles Me.Shown
        ' Cleared first so the list shows only the folders found by this call.
        FTPFOLDERS.Clear()
        FTPGetAllFolders(SmlouvaID)
        lstTrezor.Items.Clear()
        For Each cesta In FTPFOLDERS
            lstTrezor.Items.Add(cesta)
        Next
        ' After a reload no folder is selected, so the file list is emptied.
        DGV2.Rows.Clear()
    End Sub

    Private Sub lstTrezor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTrezor.SelectedIndexChanged
        DGV2.Rows.Clear()
        If lstTrezor.SelectedItem Is Nothing Then Exit Sub
        For Each nazev In FTPreader(lstTrezor.SelectedItem)
            ' The Tag holds the path relative to FTPserver, e.g. ID/Slozka/a.txtencrypt, which the
            ' delete button passes on.
            DGV2.Rows(DGV2.Rows.Add(My.Resources.lock, nazev)).Tag = lstTrezor.SelectedItem & "/" & nazev
        Next
    End Sub

    Private Sub btSmazatSoubor_Click(sender As Object, e As EventArgs) Handles btSmazatSoubor.Click
        If DGV2.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Opravdu smazat soubor " & DGV2.CurrentRow.Cells(1).Value & "?", vbOKCancel + vbQuestion) = vbOK Then
            ' The row index goes along with the path; afterwards that row's name shows as deleted
            ' (a.txtencrypt becomes a.txtdeleted).
            FtpFileDelete(DGV2.CurrentRow.Tag, DGV2.CurrentRow.Index)
        End If
    End Sub

    Private Sub btSmazatSlozku_Click(sender As Object, e As EventArgs) Handles btSmazatSlozku.Click
        If lstTrezor.SelectedItem Is Nothing Then Exit Sub
        If MsgBox("Opravdu smazat složku " & lstTrezor.SelectedItem & " i s jejími soubory?", vbOKCancel + vbQuestion) = vbOK Then
            ' List items are relative paths, so the server prefix is added here.
            FtpFolderDelete(FTPserver & lstTrezor.SelectedItem)
            NactiTrezor()
        End If
    End Sub

    Private Sub btZmenitHeslo_Click(sender As Object, e As EventArgs) Handles btZmenitHeslo.Click
        ' The three input boxes open in order (current, new, repeated) before ZmenitHesloAplikace
        ' checks them.
        ZmenitHesloAplikace(InputBox("Zadejte současné heslo"), InputBox("Zadejte nové heslo"), InputBox("Zadejte znovu nové heslo"))
    End Sub

    Private Sub btOProgramu_Click(sender As Object, e As EventArgs) Handles btOProgramu.Click
        AboutBox1.ShowDialog()
    End Sub
End Class
