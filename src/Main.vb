' Drives a Windows Forms grep tool: the user picks a folder, a keyword, a name mask, a size cap
' and optionally a list of extensions, and START_SEARCH walks the matching files, first in the
' root folder and then, when recursive, in every folder getAllFolders returns. Each file must pass
' the size, IsBinaryExtension and IsSearchableExtension filters before ProcessFile reads it and
' logs a hit through Say. Status lines and hits share the RESULTS list. Button1 and Button2
' rebuild a path from a selected hit using SEARCHING_ROOT_DIR, so that field must still hold the
' root the hit came from. The search runs on the UI thread, and the Application.DoEvents calls let
' a Cancel click change Button4's text, which the file loops check before each file.
Imports Windows_Grep_Command.basOBRILIN
Imports Windows_Grep_Command.basGeneral
Imports System.IO

Public Class Main
    ''' <summary>
    ''' Hit count for the current search, reset in START_SEARCH and raised by ProcessFile once per
    ''' matching file, not once per occurrence.
    ''' </summary>
    Public TOTAL_RESULTS As Integer = 0
    ''' <summary>
    ''' Root of the last started search, always ending in one backslash; ProcessFile strips it from
    ''' hit paths and the open buttons add it back.
    ''' </summary>
    Public SEARCHING_ROOT_DIR As String = ""
    ''' <summary>
    ''' Set only in specific-extensions mode, and always with at least one entry that is not empty.
    ''' IsSearchableExtension reads it only in that mode.
    ''' </summary>
    Public ONLY_SOME_EXTENSIONS() As String

    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        INIT_OBRILIN()

        Say("Welcome to Windows Grep Command.")

        SIZELIMIT.Items.Add("Avoid files larger than 1 KB")
        SIZELIMIT.Items.Add("Avoid files larger than 10 KB")
        SIZELIMIT.Items.Add("Avoid files larger than 50 KB")
        SIZELIMIT.Items.Add("Avoid files larger than 100 KB")
        SIZELIMIT.Items.Add("Avoid files larger than 250 KB")
        SIZELIMIT.Items.Add("Avoid files larger than 500 KB")
        SIZELIMIT.Items.Add("Avoid files larger than 1 MB")
        SIZELIMIT.Items.Add("Avoid files larger than 2 MB")
        SIZELIMIT.Items.Add("Avoid files larger than 5 MB (Slowest)")
        ' Index 5 is the 500 KB entry, the default cap.
        SIZELIMIT.SelectedIndex = 5

        ' Trial builds start with recursion off, and chkRecursive_Click keeps it off.
        If IS_TRIAL_VERSION = True Then
            chkRecursive.Checked = False
        End If

    End Sub

   
    Private Sub lblURL_Click(sender As System.Object, e As System.EventArgs) Handles lblURL.Click
        OPEN_ORDERING_URL()
    End Sub

    Private Sub ORDERBUTTON_Click(sender As System.Object, e As System.EventArgs) Handles ORDERBUTTON.Click
        OPEN_ORDERING_URL()
    End Sub

    ''' <summary>
    ''' Shows the extension list panel only while RadioButton2 is checked; both radio handlers route
    ''' here, so a change to either updates it.
    ''' </summary>
    Public Sub TogglePanel2()
        On Error Resume Next
        Panel2.Visible = RadioButton2.Checked
        If Panel2.Visible = True Then
            tTypes.Focus()
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TogglePanel2()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TogglePanel2()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        On Error Resume Next

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tDirectory.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub



    ''' <summary>
    ''' Validates the input, then scans the root folder's files and, when recursive, each descendant
    ''' folder's files, with the same filters in both loops; every exit after validation, including
    ''' cancel and the trial cap, goes through cancelsearch to report the count and restore the
    ''' button.
    ''' </summary>
    Public Sub START_SEARCH()

        Dim s As String = Trim(tKeyword.Text)
        If s = "" Then
            MsgBox("Please enter a keyword. The contents of your files will be searched for this keyword.", MsgBoxStyle.Information, "Notice")
            Exit Sub
        End If

        ' Appending a backslash and collapsing doubles gives one trailing separator whether or not
        ' the user typed one: "C:\src" and "C:\src\" both become "C:\src\".
        Dim root As String = tDirectory.Text & "\"
        root = ReplaceAnyCase(root, "\\", "\")

        ' An empty box yields just "\", one character, which is rejected here.
        If Len(root) < 2 Then
            MsgBox("Please enter a directory to search in.", MsgBoxStyle.Information, "Notice")
            Exit Sub
        End If

        If IO.Directory.Exists(root) = False Then
            MsgBox("Directory not found!" & vbCrLf & vbCrLf & root, MsgBoxStyle.Critical, "Notice")
            Exit Sub
        End If

        ' Under four characters means a drive root such as "C:\", which needs confirmation.
        If Len(root) < 4 Then
            Dim yesno As Boolean = MsgBox("Are you sure you want to search the ENTIRE drive?" & vbCrLf & vbCrLf & root & vbCrLf & vbCrLf & "This may take some time and is usually not recommended.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Warning") = MsgBoxResult.Yes
            If yesno = True Then
            Else
                Exit Sub
            End If
        End If
        ' A search that is refused above leaves the last list and its root as they were.
        SEARCHING_ROOT_DIR = root

        If IS_TRIAL_VERSION = True Then
            MsgBox("Thank you for trying Windows Grep Command." & vbCrLf & vbCrLf & "This trial is limited in the number of results that will be returned." & vbCrLf & vbCrLf & "Please upgrade for full functionality.", MsgBoxStyle.Information, "Notice")
        End If


        Dim FILE_SIZE_LIMIT_IN_BYTES As Double

        Dim ssize As String = I(SIZELIMIT.Text)
        FILE_SIZE_LIMIT_IN_BYTES = 250000

        ' The checks run in order and every match assigns, so the last match wins; megabyte
        ' entries use 1024*1000, e.g. a 2 MB choice gives 2,048,000 bytes. When nothing matches,
        ' the 250000 default stays.
        If InStr(ssize, " 1 kb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024
        If InStr(ssize, " 10 kb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 10
        If InStr(ssize, " 50 kb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 50
        If InStr(ssize, " 100 kb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 100
        If InStr(ssize, "250 kb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 250
        If InStr(ssize, "500 kb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 500
        If InStr(ssize, "1 mb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 1000
        If InStr(ssize, "2 mb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 1000 * 2
        If InStr(ssize, "5 mb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 1000 * 5
        If InStr(ssize, "10 mb") Then FILE_SIZE_LIMIT_IN_BYTES = 1024 * 1000 * 10

        Dim mRecursive As Boolean = chkRecursive.Checked
        If IS_TRIAL_VERSION = True Then
            mRecursive = False
        End If

        Dim MSK As String = Trim(tMask.Text)
        ' The mask is wrapped in wildcards so it matches anywhere in a name: "log" becomes "*log*"
        ' and ".txt" becomes "*.txt*".
        If Last_Char(MSK) <> "*" Then
            MSK = MSK & "*"
        End If

        If Mid(MSK, 1, 1) <> "*" Then
            MSK = "*" & MSK
        End If

        If RadioButton2.Checked = True Then
            ' Commas become spaces and double spaces are collapsed twice, so "txt, vb" splits into
            ' "txt" and "vb"; any empty entries left over are skipped by IsSearchableExtension.
            Dim T As String = tTypes.Text
            T = Replace(T, ",", " ")
            T = ReplaceAnyCase(T, "  ", " ")
            T = ReplaceAnyCase(T, "  ", " ")

            ONLY_SOME_EXTENSIONS = Split(T, " ")
            ' An empty list switches back to all-files mode, which also hides Panel2 through the
            ' CheckedChanged handler.
            If Trim(T) = "" Then
                RadioButton1.Checked = True
            End If
        End If

        Say("Searching for '" & s & "' in " & SEARCHING_ROOT_DIR)
        Application.DoEvents()

        ' The button text serves as the running flag: the loops below stop once it no longer reads
        ' "Cancel".
        Button4.Text = "Cancel"

        ' Clearing drops the hits and status lines of any earlier search, including the line Say
        ' added just above.
        RESULTS.Items.Clear()
        TOTAL_RESULTS = 0

        Dim di As New IO.DirectoryInfo(Application.StartupPath)
        Dim diar1 As IO.FileInfo() = di.GetFiles(MSK)
        Dim dra As IO.FileInfo

        Label10.Text = "Searching " & SEARCHING_ROOT_DIR

        ' Only files directly in the root are scanned here; subfolders come from getAllFolders
        ' below.
        di = New IO.DirectoryInfo(SEARCHING_ROOT_DIR)
        Try
            diar1 = di.GetFiles(MSK)
        Catch ex As UnauthorizedAccessException
            Say(ex.Message)
            GoTo cancelsearch
        End Try
        For Each dra In diar1
            ' CANCEL_SEARCH sets the button back to "Search" when Cancel is clicked.
            If Button4.Text <> "Cancel" Then GoTo cancelsearch
            ' Filters run cheapest first: size from FileInfo, then the extension checks, and only
            ' then does ProcessFile read the file.
            If dra.Length > FILE_SIZE_LIMIT_IN_BYTES Then
                Continue For
            End If

            If IsBinaryExtension(dra.Name) = True Then
                Continue For
            End If

            If IsSearchableExtension(dra.Name) = False Then
                Continue For
            End If

            ProcessFile(dra, s)

            ' In trial mode the scan stops after the third hit, and since mRecursive is False
            ' there, no subfolders are searched.
            If TOTAL_RESULTS > 2 Then
                If IS_TRIAL_VERSION = True Then
                    GoTo cancelsearch
                End If
            End If
        Next

        Say("Building Directory Index...")
        Label10.Text = "Building Directory Index..."

        Application.DoEvents()

        ' getAllFolders lists every descendant before any of them is searched, so on a large tree
        ' no further hits appear until the listing ends.
        If mRecursive = True Then
            Dim allFolds() As String = getAllFolders(SEARCHING_ROOT_DIR)
            Dim thisFold As String = ""
            Dim j As Integer
            For j = 0 To UBound(allFolds)
                thisFold = Trim(allFolds(j))
                Label10.Text = "Searching: " & thisFold
                If thisFold <> "" Then
                    thisFold = thisFold & "\"
                    thisFold = ReplaceAnyCase(thisFold, "\\", "\")

                    di = New IO.DirectoryInfo(thisFold)
                    Try
                        diar1 = di.GetFiles(MSK)
                    Catch ex As UnauthorizedAccessException
                        ' A subfolder the user cannot read is skipped, as getAllFolders skips it.
                        Continue For
                    End Try

                    For Each dra In diar1
                        If Button4.Text <> "Cancel" Then GoTo cancelsearch
                        If dra.Length > FILE_SIZE_LIMIT_IN_BYTES Then
                            Continue For
                        End If

                        If IsBinaryExtension(dra.Name) = True Then
                            Continue For
                        End If

                        If IsSearchableExtension(dra.Name) = False Then
                            Continue For
                        End If

                        ProcessFile(dra, s)
                    Next
                End If
            Next
        End If

' Reached by normal completion, by cancel and by the trial cap; CANCEL_SEARCH(False) sets the
' button back to Search and enables it.
cancelsearch:
        Label10.Text = "Results Found: " & TOTAL_RESULTS
        Label3.Text = TOTAL_RESULTS

        Say("Search Complete.")
        CANCEL_SEARCH(False)
    End Sub
    Public Sub ProcessFile(dra As IO.FileInfo, kw As String)
        On Error Resume Next

        Dim contents As String = ""
        Dim fn As String = dra.FullName
        Dim errInfo As String = ""


        contents = I(GetFileContents(fn, errInfo))
        If InStr(contents, I(kw)) > 0 Then
            Dim relativePath As String = dra.FullName
            ' Removing the root prefix leaves "a\b.txt" for "C:\src\a\b.txt" under root "C:\src\";
            ' the "in: \" marker is what Button1 and Button2 look for.
            relativePath = ReplaceAnyCase(relativePath, SEARCHING_ROOT_DIR, "")
            Say("[" & dra.Name & "]  in: \" & relativePath)

            TOTAL_RESULTS = TOTAL_RESULTS + 1
            Label3.Text = TOTAL_RESULTS
            ' DoEvents after each hit lets the list repaint and lets a Cancel click reach Button4.
            Application.DoEvents()
        Else
        End If
    End Sub
    ''' <summary>
    ''' With RadioButton1 every name passes; with RadioButton2 the name's extension must equal an
    ''' entry of ONLY_SOME_EXTENSIONS, both sides passed through I, e.g. for a list of "txt" and
    ''' "vb", "b.vb" passes but "b.cs" does not.
    ''' </summary>
    Public Function IsSearchableExtension(fn As String) As Boolean
        If RadioButton1.Checked = True Then Return True

        If RadioButton2.Checked = True Then
            Dim T As String
            T = I(GetFileExt(fn))
            Dim iT As String
            iT = ""
            Dim j As Integer
            For j = 0 To UBound(ONLY_SOME_EXTENSIONS)
                iT = I(ONLY_SOME_EXTENSIONS(j))
                If iT = "" Then Continue For


                If iT = T Then Return True
            Next


            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Takes the text after the last dot by reversing the name, cutting at the first dot and
    ''' reversing back: "a.tar.gz" gives "gz", while a name with no dot or ending in a dot gives an
    ''' empty string.
    ''' </summary>
    Public Function GetFileExt(fn As String) As String
        fn = I(fn)
        If InStr(fn, ".") = 0 Then Return ""
        fn = StrReverse(fn)
        fn = Mid(fn, 1, InStr(fn, ".") - 1)
        fn = I(StrReverse(fn))
        Return fn
    End Function
    ''' <summary>
    ''' Returns True when the extension from GetFileExt equals one of the literal cases, so such
    ''' files are never read; the first matching Case wins.
    ''' </summary>
    Public Function IsBinaryExtension(fn As String) As Boolean
        If InStr(fn, ".") = 0 Then Return False

        fn = GetFileExt(fn)

        Select Case fn
            Case "exe" : Return True
            Case "scr" : Return True
            Case "dll" : Return True

            Case "avi" : Return True

            Case "flv" : Return True
            Case "mp1" : Return True
            Case "mp2" : Return True
            Case "mp3" : Return True
            Case "mp4" : Return True
            Case "mp5" : Return True
            Case "mpg" : Return True
            Case "mpeg" : Return True
            Case "mkv" : Return True

            Case "jpg" : Return True
            Case "jpeg" : Return True
            Case "gif" : Return True
            Case "bmp" : Return True
            Case "png" : Return True
            Case "tif" : Return True
            Case "tiff" : Return True
            Case "mov" : Return True
            Case "scr" : Return True

            Case "aif" : Return True
            Case "cda" : Return True
            Case "mid" : Return True
            Case "mpa" : Return True
            Case "ogg" : Return True
            Case "wav" : Return True
            Case "wma" : Return True
            Case "wpl" : Return True

            Case "7z" : Return True
            Case "zip" : Return True
            Case "rar" : Return True

            Case "gz" : Return True
            Case "gzip" : Return True
            Case "z" : Return True
            Case "pkg" : Return True
            Case "deb" : Return True
            Case "bin" : Return True
            Case "dmg" : Return True
            Case "iso" : Return True
            Case "toast" : Return True
            Case "vcd" : Return True


            Case "apk" : Return True
            Case "bin" : Return True
            Case "scr" : Return True


            Case "exe" : Return True
            Case "com" : Return True
            Case "jar" : Return True

            Case "ttf" : Return True
            Case "fnt" : Return True
            Case "fon" : Return True
            Case "otf" : Return True


            Case "ai" : Return True
            Case "ico" : Return True
            Case "ps" : Return True
            Case "psd" : Return True
            Case "svg" : Return True

            Case "par" : Return True
            Case "par2" : Return True

            Case "3g2" : Return True
            Case "3gp" : Return True
            Case "h264" : Return True
            Case "m4v" : Return True
            Case "rm" : Return True
            Case "swf" : Return True
            Case "vob" : Return True
            Case "wmv" : Return True

            Case "caf" : Return True
            Case "ram" : Return True
            Case "rec" : Return True
            Case "rpf" : Return True
            Case "sd" : Return True
            Case "m3u" : Return True
            Case "m4p" : Return True

            Case "mmf" : Return True
            Case "mpc" : Return True
            Case "msv" : Return True
            Case "raw" : Return True

            Case Else

        End Select
        Return False

    End Function
    ''' <summary>
    ''' Builds a depth-first list of every folder below the given one: each subfolder is added, then
    ''' all of its own descendants, before the next sibling. The array starts empty and grows by one
    ''' slot per entry through ReDim Preserve, so a folder with no subfolders returns an empty array
    ''' whose UBound is -1, and START_SEARCH's For loop then runs zero times.
    ''' </summary>
    Public Function getAllFolders(directory As String) As String()
        On Error Resume Next

        Dim parent As New IO.DirectoryInfo(directory)
        Dim subFolder As IO.DirectoryInfo
        Dim fol As String
        Dim AllDirs(-1) As String

        For Each subFolder In parent.GetDirectories
            ' DoEvents keeps the form responsive while a large tree is listed.
            Application.DoEvents()
            ReDim Preserve AllDirs(AllDirs.Length)
            AllDirs(AllDirs.Length - 1) = subFolder.FullName
            For Each fol In getAllFolders(subFolder.FullName)
                ReDim Preserve AllDirs(AllDirs.Length)
                AllDirs(AllDirs.Length - 1) = fol
            Next
        Next

        Return AllDirs
    End Function
    Public Sub CANCEL_SEARCH(cancelButtonClicked As Boolean)

        On Error Resume Next
        Button4.Text = "Search"
        ' A canceled search runs on until its loop reaches the next file, so the button takes no
        ' click until the search itself ends with False.
        Button4.Enabled = Not cancelButtonClicked
        If cancelButtonClicked = True Then
            Say("Search Canceled.")
        End If
    End Sub
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        Select Case I(Button4.Text)
            Case "search"
                START_SEARCH()

            Case "cancel"
                CANCEL_SEARCH(True)
        End Select
    End Sub


    ''' <summary>
    ''' Inserts at the top with a time stamp and, once the list passes 1000 items, removes the one
    ''' at index 1000, the oldest: an insert into 1000 items makes 1001 and the last one is dropped.
    ''' </summary>
    Public Sub Say(s As String)
        On Error Resume Next

        RESULTS.Items.Insert(0, TimeOfDay.ToLongTimeString & " - " & s)

        Dim n As Integer
        n = 1000
        If RESULTS.Items.Count > n Then
            RESULTS.Items.RemoveAt(n)
        End If

        Application.DoEvents()
    End Sub

    Private Sub RESULTS_DoubleClick(sender As System.Object, e As System.EventArgs) Handles RESULTS.DoubleClick
        ' Double-clicking a hit acts like Button1 and opens its folder.
        Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Rebuilds the hit's path from SEARCHING_ROOT_DIR plus the text after "in:", then cuts the
    ''' file name off to open the folder: "[b.txt]  in: \a\b.txt" under root "C:\src\" gives
    ''' "C:\src\a\", which is passed to Process.Start.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim s As String = Trim(RESULTS.Text)


        ' Lines without "in:" are refused; status lines such as "Search Complete." fall here.
        If InStr(I(s), "in:") = 0 Then
            MsgBox("No valid result is selected.", MsgBoxStyle.Critical, "Notice")
            Exit Sub
        End If

        s = Trim(Mid(s, InStr(s, "in:") + 3, Len(s)))
        s = SEARCHING_ROOT_DIR & s
        s = ReplaceAnyCase(s, "\\", "\")
        s = Mid(s, 1, Len(s) - Len(Filename_Only(s)))
        Process.Start(s)
    End Sub

    ''' <summary>
    ''' Same path rebuild as Button1 but opens the file itself; Process.Start hands it to the shell,
    ''' so the file's associated program runs.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next

        Dim s As String = Trim(RESULTS.Text)

        If InStr(I(s), "in:") = 0 Then
            MsgBox("No valid result is selected.", MsgBoxStyle.Critical, "Notice")
            Exit Sub
        End If

        s = Trim(Mid(s, InStr(s, "in:") + 3, Len(s)))
        s = SEARCHING_ROOT_DIR & s
        s = ReplaceAnyCase(s, "\\", "\")
        Process.Start(s)
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Resets the name mask so every file in a folder is a candidate.
        tMask.Text = "*"
    End Sub

    Private Sub chkRecursive_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRecursive.CheckedChanged

    End Sub

    ''' <summary>
    ''' In trial builds a click that checks the box is undone at once, with a notice in the results
    ''' list.
    ''' </summary>
    Private Sub chkRecursive_Click(sender As System.Object, e As System.EventArgs) Handles chkRecursive.Click
        If IS_TRIAL_VERSION = True Then
            If chkRecursive.Checked = True Then
                Say("Please upgrade to enable recursive directory searching.")
                chkRecursive.Checked = False
            End If
        End If
    End Sub

    Private Sub chkRecursive_ClientSizeChanged(sender As System.Object, e As System.EventArgs) Handles chkRecursive.ClientSizeChanged

    End Sub

    Private Sub Label10_Click(sender As System.Object, e As System.EventArgs) Handles Label10.Click

    End Sub
End Class
