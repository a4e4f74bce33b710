''' <summary>
''' Scans a chosen folder tree and fills a grid with one row per subfolder, giving its depth below
''' the chosen folder, its name, its total size and its file count, then reports totals in the main
''' form's status box. getAllFolders walks the tree depth first and returns a flat list of paths
''' whose slot 1 holds the root. The shared flag PrvniFullFolder makes only the outermost call add
''' that root, so NajitSouboryNEW must set the flag before each walk. AllFilesSize gives each row's
''' byte count, and the two size formatters turn byte counts into B, KB, MB or GB text. When the
''' search path yields no subfolder rows, the scan moves up to the parent folder and runs again.
''' </summary>
Module x_Funkce_NEW
    Public InfoTxt1 As String = ""
    Public InfoTxt2 As String = ""
    Public PrvniFullFolder As Boolean = True
    Public diradd As New Collection
    Sub NajitSouboryNEW(OdKoho As String, DGV As DataGridView)
        On Error Resume Next
        Dim BR As Long
        Dim AllRows As Integer

        Dim SelFol = frmHlavniNew.FBD1
        BR = 0
        AllRows = 0
        PrvniFullFolder = True
        DGV.Rows.Clear()
        frmHlavniNew.txtStav.Text = "nahrávám"
        If OdKoho = "btnNajitN" Then SelFol.ShowDialog()
        frmHlavniNew.txtCesta.Text = SelFol.SelectedPath
        Dim OFC As Object = getAllFolders(SelFol.SelectedPath)

        ' Counts the root's path segments so each row's first cell is its depth below the root:
        ' for root C:\A (2 segments), C:\A\B\C splits into 4 segments, giving depth 2.
        Dim ColC As Integer = Split(SelFol.SelectedPath, IO.Path.DirectorySeparatorChar).Count

        ' Slot 0 of the list stays empty and slot 1 holds the root, so the root is kept in the
        ' grid's Tag and the loop starts at slot 2.
        DGV.Tag = OFC(1)
        For BRD = 2 To OFC.Length - 1
            Dim OFDI As New IO.DirectoryInfo(OFC(BRD))
            ' The byte count covers the folder and everything below it, while the file count added
            ' to the row covers only the folder's own files.
            Dim FSZ = AllFilesSize(OFC(BRD))
            Dim SSZ As String = SizeReduktion(FSZ)
            Dim FFO As String() = Split(OFC(BRD), IO.Path.DirectorySeparatorChar)
            ' A folder that cannot be read adds no row, so the lines below must not change the row before it.
            Err.Clear()
            DGV.Rows.Add(FFO.Length - ColC, FFO(FFO.Length - 1), SSZ, OFDI.GetFiles.Length, 1)
            If Err.Number <> 0 Then Continue For
            With DGV.Rows(DGV.Rows.Count - 1)
                .Tag = OFC(BRD)
                .Cells(3).Tag = FSZ
                ' Only depth-1 rows add to the byte total, because their sizes already include all
                ' deeper folders; adding deeper rows as well would count those bytes twice.
                If .Cells(0).Value = 1 Then
                    BR += FSZ
                End If

                ' The record total sums each folder's own file count, so every file is counted
                ' once across all rows.
                AllRows += .Cells(3).Value
            End With

        Next

        With frmHlavniNew
            ' The action buttons are enabled only when the form's own grid has rows.
            If .DGV.Rows.Count > 0 Then
                .BtZasifrovatAodeslat.Enabled = True
                .btZrusitAll.Enabled = True
                .btSelectAll.Enabled = True
            Else
                .BtZasifrovatAodeslat.Enabled = False
                .btZrusitAll.Enabled = False
                .btSelectAll.Enabled = False
            End If
            .NastavScroll()
        End With

        'Nenalezena žádná složka
        If DGV.Rows.Count = 0 And InStr(SelFol.SelectedPath, IO.Path.DirectorySeparatorChar) > 0 Then
            'pokud je v cestě lomítko, strpít od něj a pokračovat dál procházení
            Dim adrexp As String() = Split(DGV.Tag, IO.Path.DirectorySeparatorChar)
            ' With no subfolders, the last path segment is cut off and the search reruns one level
            ' up without showing the dialog, while the searched path still holds a separator.
            frmHlavniNew.FBD1.SelectedPath = Replace(DGV.Tag, IO.Path.DirectorySeparatorChar & adrexp(adrexp.Count - 1), "", 1, -1)
            ' For a Tag of C:\A\B the next pass searches C:\A; the climb stops once a pass finds
            ' subfolders or its path holds no separator.
            NajitSouboryNEW("AA", DGV)
            ' Leaving here keeps this pass from overwriting the status text written by the deeper
            ' pass.
            Exit Sub
        End If

        ' Reports the summed file count and the byte total of the depth-1 rows.
        frmHlavniNew.txtStav.Text = "Načteno " & AllRows & " záznamů - " & SizeReduktion(BR)
    End Sub
    ''' <summary>
    ''' Returns the folders below directory in depth-first order, each folder followed by all of its
    ''' descendants: root R with children A (holding A1) and B gives R's slots, then A, A1, B.
    ''' </summary>
    Public Function getAllFolders(ByVal directory As String) As String()
        Dim arr() As String = {}
        Dim adressy As IO.DirectoryInfo()
        InfoTxt1 = "Loading folders"
        InfoTxt2 = directory
        Dim dic As New IO.DirectoryInfo(directory)

        ' Grows the empty array twice, so slot 0 stays Nothing and slot 1 gets the root; clearing
        ' the flag keeps recursive calls from adding their own start folder.
        If PrvniFullFolder Then ReDim Preserve arr(arr.Length) : ReDim Preserve arr(arr.Length) : arr(arr.Length - 1) = directory : PrvniFullFolder = False
        Dim adressy2 As IO.DirectoryInfo

        Try
            ' Listing the subfolders here first means a folder that cannot be listed ends the walk
            ' at that level and returns what was collected so far instead of throwing.
            adressy = dic.GetDirectories
        Catch ex As Exception
            Return arr
        End Try

        For Each adressy2 In dic.GetDirectories
            ReDim Preserve arr(arr.Length)

            Try

                arr(arr.Length - 1) = adressy2.FullName
            Catch ex As Exception
                ' If storing the name fails, the parent folder is recorded in diradd and the walk
                ' of that folder's remaining subfolders stops.
                diradd.Add(directory)
                Return arr
            End Try
            ' The child's descendants are appended right after it, which produces the depth-first
            ' order.
            Dim files() As String = getAllFolders(adressy2.FullName)
            For Each d3 As String In files
                ReDim Preserve arr(arr.Length)
                arr(arr.Length - 1) = d3
            Next
        Next
        Return arr

    End Function

    ''' <summary>
    ''' Thresholds are decimal while divisors are binary: 1,500,000 is above 1,000,000 and becomes
    ''' 1,500,000 / 1,048,576 = 1.43, shown as 1.4 MB; exactly 1,000,000 falls to Case Else and
    ''' shows as 976.6 KB.
    ''' </summary>
    Public Function SizeCorect(ByVal vel As Long) As String
        'pro trezor
        Select Case vel
            Case Is < 1000
                Return (Format(vel, "0.0") & " B")
            Case Is > 1000000000
                Return (Format(vel / 1073741824, "0.0") & " GB")
            Case Is > 1000000
                Return (Format(vel / 1048576, "0.0") & " MB")
            Case Else
                Return (Format(vel / 1024, "0.0") & " KB")
        End Select
    End Function
    ''' <summary>
    ''' Applies the same size bands as SizeCorect to the recursive total of all files under Path.
    ''' </summary>
    Public Function GetSize(Path As String) As String
        Dim dirSize As Long
        Dim dirInfo As New IO.DirectoryInfo(Path)
        Dim SyzeST As String = "---"
        dirSize = DirectorySize(dirInfo, True)
        Select Case dirSize
            Case Is < 1000
                SyzeST = (Format(dirSize, "0.0") & " B")
            Case Is > 1000000000
                SyzeST = (Format(dirSize / 1073741824, "0.0") & " GB")
            Case Is > 1000000
                SyzeST = (Format(dirSize / 1048576, "0.0") & " MB")
            Case Else
                SyzeST = (Format(dirSize / 1024, "0.0") & " KB")
        End Select
        Return SyzeST
    End Function

    ''' <summary>
    ''' Sums the lengths of all files in path and in every subfolder; a folder that cannot be read
    ''' makes GetFiles throw, so the error reaches the caller instead of a partial total.
    ''' </summary>
    Private Function AllFilesSize(ByVal path As String) As Long
        Dim vel As Long = 0
        For Each s As String In System.IO.Directory.GetFiles _
            (path, "*.*", IO.SearchOption.AllDirectories)
            Dim f As New IO.FileInfo(s)
            vel += f.Length
        Next

        Return vel
    End Function

    ' Recursive function to get size of a Directory

    Private Function DirectorySize(
            dInfo As System.IO.DirectoryInfo,
            includeSubDir As Boolean) As Long
        'Here you give a path with sub dirs and it returns you the Size
        'of the files in bytes.

        On Error Resume Next


        ' Enumerate all the files
        Dim totalSize As Long = dInfo.EnumerateFiles() _
                           .Sum(Function(file) file.Length)

        ' If Subdirectories are to be included
        If includeSubDir Then
            ' Enumerate all sub-directories
            totalSize += dInfo.EnumerateDirectories() _
                        .Sum(Function(dir) DirectorySize(dir, True))
        End If

        ' Return the total we get
        Return totalSize

    End Function

End Module
