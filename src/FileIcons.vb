' Builds small and large icon lists for the files shown in a list view and points each list view
' item at its icon. GetFileIcons first has GetUniqueFileTypes fill the shared FileTypes array with
' one entry per distinct extension, or one per file for .exe, .ico and .lnk files. It then fetches
' each entry's icon twice through GetIcon and records the entry's image index. ShowAllIcons then
' swaps in the new image lists and resolves every item's index through FileTypeImageIndex, so
' FileTypes must be filled and indexed before it runs.
Option Explicit On

Public Class FileIcons
    Private Const SHGFI_ICON As Integer = &H100
    '''small icon
    Private Const SHGFI_SMALLICON As Integer = &H1
    '''large icon
    Private Const SHGFI_LARGEICON As Integer = &H0
    Private Enum ItemType
        Directory = &H1&
        File = &H2&
    End Enum        'bitwise flags

    ''' <summary>
    ''' Laid out to match the shell's SHFILEINFO record; the two strings are fixed-size inline
    ''' buffers of 260 and 80 characters, so Marshal.SizeOf gives the byte count SHGetFileInfo
    ''' expects in cbFileInfo.
    ''' </summary>
    Private Structure SHFileInfo
        Dim hIcon As IntPtr
        Dim iIcon As Integer
        Dim dwAttributes As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> _
        Dim szDisplayName As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=80)> _
        Dim szTypeName As String
    End Structure

    ''' <summary>
    ''' Callers ignore the returned value and read the icon handle from psfi instead.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("shell32.dll", EntryPoint:="SHGetFileInfo", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
   Private Shared Overloads Function SHGetFileInfo( _
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef pszPath As String, _
     ByVal dwFileAttributes As Integer, _
     ByRef psfi As FileIcons.SHFileInfo, _
     ByVal cbFileInfo As Integer, _
     ByVal uFlags As Integer) As IntPtr
    End Function
    ''' <summary>
    ''' Slot 0 is an empty placeholder; real entries start at 1, and entry n is stored in both image
    ''' lists at position n - 1.
    ''' </summary>
    Private FileTypes() As typFileType
    Private Structure typFileType
        Dim Ext As String
        Dim Filename As String
        Dim ImageIndex As Integer
    End Structure
    Public Enum IconSize
        Large = 1
        Small = 2
    End Enum
    ''' <summary>
    ''' Returns a new managed icon, or the generic application icon when the shell supplies none.
    ''' </summary>
    Public Function GetFileIcon(ByVal Filename As String, ByVal ISize As IconSize) As Icon
        Return GetIcon(Filename, ISize)
    End Function
    Public Sub GetFileIcons(ByVal strPath As String, ByRef lvwFiles As ListView)
        Dim imlFileIcons As System.Windows.Forms.ImageList
        Dim imlFileIconsLarge As System.Windows.Forms.ImageList
        Dim lstDummy As New ListBox
        lstDummy.Sorted = True
        Dim lngCurItem As Long
        Dim lngTypes As Integer
        Dim strFilename As String
        imlFileIcons = New System.Windows.Forms.ImageList
        imlFileIconsLarge = New System.Windows.Forms.ImageList
        imlFileIcons.ImageSize = New System.Drawing.Size(16, 16)
        imlFileIconsLarge.ImageSize = New System.Drawing.Size(32, 32)
        imlFileIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        imlFileIconsLarge.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        ' Types are read from frmMain.lvwPathFiles, not from lvwFiles; the sorted dummy list box
        ' groups equal extensions together.
        GetUniqueFileTypes(frmMain.lvwPathFiles, lstDummy)
        lngTypes = UBound(FileTypes)
        ' Zero means only the placeholder slot exists, so no lists are attached and lvwFiles keeps
        ' its current image lists.
        If lngTypes = 0 Then
            'No files
        Else
            For lngCurItem = 1 To lngTypes
                strFilename = FileTypes(lngCurItem).Filename
                ' Both lists get their images in the same order, so one index serves both.
                imlFileIcons.Images.Add(GetIcon(strFilename, IconSize.Small))
                imlFileIconsLarge.Images.Add(GetIcon(strFilename, IconSize.Large))
                ' Example: the third type (lngCurItem = 3) was the third image added to each list,
                ' at index 2.
                FileTypes(lngCurItem).ImageIndex = lngCurItem - 1
            Next lngCurItem
            ShowAllIcons(lvwFiles, imlFileIcons, imlFileIconsLarge)
        End If
    End Sub
    Private Sub GetUniqueFileTypes(ByRef lvw As ListView, ByRef lst As ListBox)
        ' Starts as a value no lowercased extension from GetExtension can equal, so the first
        ' sorted entry always creates a type.
        Dim strExt As String = "***"
        Dim vExts As Object
        Dim lngNewCount As Integer
        Dim lngCurItem As Integer
        Dim lvi As ListViewItem
        lst.Items.Clear()
        ReDim FileTypes(0)
        For Each lvi In lvw.Items
            ' Each entry is "extension,name" taken from the second column and lowercased; sorting
            ' on this string puts all names of one extension next to each other.
            lst.Items.Add(LCase(System.IO.Path.GetExtension(lvi.SubItems.Item(1).Text)) & "," & LCase(lvi.SubItems.Item(1).Text))
        Next
        With lst
            For lngCurItem = 0 To .Items.Count - 1
                ' Only the first comma ends the extension; a file name may hold commas of its own.
                vExts = Split(LCase(.Items.Item(lngCurItem)), ",", 2)
                ' These three types get one entry per file rather than one per extension.
                If vExts(0) = ".exe" _
                Or vExts(0) = ".ico" _
                Or vExts(0) = ".lnk" Then
                    lngNewCount = UBound(FileTypes) + 1
                    ReDim Preserve FileTypes(lngNewCount)
                    FileTypes(lngNewCount).Ext = vExts(0)
                    FileTypes(lngNewCount).Filename = vExts(1)
                    strExt = vExts(0)
                ElseIf (vExts(0) <> strExt) Then
                    lngNewCount = UBound(FileTypes) + 1
                    ReDim Preserve FileTypes(lngNewCount)
                    FileTypes(lngNewCount).Ext = vExts(0)
                    FileTypes(lngNewCount).Filename = vExts(1)
                    strExt = vExts(0)
                End If
            Next lngCurItem
        End With
    End Sub
    ''' <summary>
    ''' Attaches one image list as the large or small list according to ISize, without disposing the
    ''' list it replaces, then looks up every item's index the same way as the two-list overload but
    ''' searches for each item afresh.
    ''' </summary>
    Private Sub ShowAllIcons(ByRef lvw As System.Windows.Forms.ListView, _
                                 ByVal iml As ImageList, _
                                 ByVal ISize As IconSize)

        Dim strExt As String, strPrevExt As String
        Dim lngIndex As Integer

        With lvw
            If ISize = IconSize.Large Then
                .LargeImageList = iml
            ElseIf ISize = IconSize.Small Then
                .SmallImageList = iml
            End If

            For Each lvi As System.Windows.Forms.ListViewItem In .Items
                ' The item's Tag is taken as its file path; its lowercased extension chooses
                ' between a per-file and a per-extension lookup.
                strExt = System.IO.Path.GetExtension(LCase(lvi.Tag))
                If strExt = ".exe" Or
                strExt = ".ico" Or
                strExt = ".lnk" Then
                    lngIndex = FileTypeImageIndex(lvi.Tag, "file")
                    lvi.ImageIndex = lngIndex
                Else
                    lngIndex = FileTypeImageIndex(strExt, "ext")
                    lvi.ImageIndex = lngIndex
                    strPrevExt = strExt
                End If
            Next lvi
        End With
    End Sub
    Private Sub ShowAllIcons(ByRef lvw As ListView, ByVal imlS As ImageList, ByVal imlL As ImageList)
        ' A failing statement is skipped and the loop goes on, so one item that can't be resolved
        ' doesn't stop the rest.
        On Error Resume Next
        Dim strExt As String, strPrevExt As String
        Dim lngIndex As Integer
        Dim lvi As ListViewItem
        With lvw
            ' The lists of the previous call are released before this call's take their place.
            If .LargeImageList IsNot Nothing Then .LargeImageList.Dispose()
            If .SmallImageList IsNot Nothing Then .SmallImageList.Dispose()
            .LargeImageList = imlL
            .SmallImageList = imlS
            For Each lvi In .Items
                strExt = System.IO.Path.GetExtension(LCase(lvi.Tag))
                If strExt = ".exe" Or
                strExt = ".ico" Or
                strExt = ".lnk" Then
                    ' lngIndex is left to the last extension found, which the next item of that
                    ' extension reuses.
                    lvi.ImageIndex = FileTypeImageIndex(lvi.Tag, "file")
                Else
                    ' Only the first item of a run with one extension is searched; the rest reuse
                    ' lngIndex. Items in an unsorted order still get the right index, just with
                    ' more searches.
                    If strExt = strPrevExt Then
                        lvi.ImageIndex = lngIndex
                    Else
                        lngIndex = FileTypeImageIndex(strExt, "ext")
                        lvi.ImageIndex = lngIndex
                    End If
                    strPrevExt = strExt
                End If
            Next lvi
        End With
    End Sub
    ''' <summary>
    ''' Linear search of FileTypes by case-insensitive equality: "file" compares full names from
    ''' slot 0 up, "ext" compares extensions from slot 1 up. Returns -1, which a ListViewItem takes
    ''' as no image, when nothing matches or SearchType is neither value.
    ''' </summary>
    Private Function FileTypeImageIndex(ByVal strSearch As String, ByVal SearchType As String) As Integer
        Dim lngLow As Integer, lngHigh As Integer, lngCur As Integer

        If SearchType = "file" Then
            lngLow = LBound(FileTypes)
            lngHigh = UBound(FileTypes)
            For lngCur = lngLow To lngHigh
                If LCase(strSearch) = LCase(FileTypes(lngCur).Filename) Then
                    FileTypeImageIndex = FileTypes(lngCur).ImageIndex
                    Exit Function
                End If
            Next lngCur
        ElseIf SearchType = "ext" Then
            ' Skips the placeholder slot 0, whose empty extension would match a file that has none.
            lngLow = LBound(FileTypes) + 1
            lngHigh = UBound(FileTypes)
            For lngCur = lngLow To lngHigh
                If LCase(strSearch) = LCase(FileTypes(lngCur).Ext) Then
                    FileTypeImageIndex = FileTypes(lngCur).ImageIndex
                    Exit Function
                End If
            Next lngCur
        End If

        FileTypeImageIndex = -1
    End Function
    Private Function GetIcon(ByVal Filename As String, ByVal iSize As IconSize) As Icon
        Dim phSfi As New SHFileInfo()
        ' If SHGetFileInfo raises an error, execution continues with hIcon still zero, which
        ' yields the application icon.
        On Error Resume Next
        ' Any file name holding the text "java" gets the icon of cleanse.exe in the application
        ' folder instead.
        If InStr(Filename, "java") <> 0 Then
            Filename = frmMain.AppPath & "\cleanse.exe"
        End If
        ' No file-attribute flag is passed, so the shell reads the file itself; small asks with
        ' flags &H101, large with &H100 since SHGFI_LARGEICON is zero. An iSize of neither value
        ' makes no call and leaves hIcon zero.
        If iSize = IconSize.Small Then
            SHGetFileInfo(Filename, 0, phSfi, Runtime.InteropServices.Marshal.SizeOf(phSfi), SHGFI_SMALLICON Or SHGFI_ICON)
        ElseIf iSize = IconSize.Large Then
            SHGetFileInfo(Filename, 0, phSfi, Runtime.InteropServices.Marshal.SizeOf(phSfi), SHGFI_ICON)
        End If
        ' A file the shell has no icon for gets the generic program icon. Otherwise the icon is
        ' copied and the shell's handle destroyed.
        If phSfi.hIcon = IntPtr.Zero Then Return SystemIcons.Application
        ' Icon.FromHandle doesn't take ownership of the handle, so the clone is what stays usable
        ' after DestroyIcon frees it.
        GetIcon = System.Drawing.Icon.FromHandle(phSfi.hIcon).Clone()
        frmMain.IconHandler.DestroyIcon(phSfi.hIcon)
    End Function
End Class
