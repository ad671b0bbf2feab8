Imports System.Reflection
Imports Windows_Grep_Command

''' <summary>
''' Each test drives the program's default Main form through its own controls and reads back labels,
''' list items and message box texts. The xUnit runner makes a new instance for every test and
''' disposes it afterwards, so Dispose removes that test's files.
''' </summary>
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID in its 32-digit "N" form keeps each instance's root apart from others in the temp
    ''' folder. Folder puts every fixture under it, and Dispose deletes it.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "wgc-tests-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' The main window as the program makes it: the default instance of Main, shown.
    ''' </summary>
    Private Shared Function Start() As Main
        ' Clearing the default instance makes the read on the next line create a new Main, so each
        ' test starts from the form's initial state.
        Global.Windows_Grep_Command.My.MyProject.Forms.Main = Nothing
        Dim f As Main = Global.Windows_Grep_Command.My.MyProject.Forms.Main
        f.Show()
        ' Messages queued by Show are handled here, before any test reads or clicks a control.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Answers each dialog that opens while the action runs, as a user would: closes a message
    ''' box and returns what each said; accepts any other dialog.
    ''' </summary>
    Private Shared Function Answer(action As Action) As List(Of String)
        Dim said As New List(Of String)
        ' A forms Timer ticks on the UI thread only while messages are pumped. A modal dialog
        ' inside action pumps them, so the handler can reach and close that dialog.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                ' ToList copies OpenForms first, because closing a form while enumerating the live
                ' collection would change it. Main itself is never touched.
                For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(x) Not TypeOf x Is Main).ToList()
                    If box.GetType().Name = "MessageBoxForm" Then
                        ' A message box is recognized by its type name, and its private text field
                        ' is read by reflection.
                        said.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        box.Close()
                    Else
                        box.AcceptButton.PerformClick()
                    End If
                Next
            End Sub
        t.Start()
        action()
        ' Disposing the timer stops it, so it cannot answer dialogs raised after this action. The
        ' texts come back in the order the boxes were closed.
        t.Dispose()
        Return said
    End Function

    Private Shared Function Search(f As Main, keyword As String, directory As String) As List(Of String)
        f.tKeyword.Text = keyword
        f.tDirectory.Text = directory
        ' Button4 starts the search. Its caption is checked as "Search" once a search ends.
        Return Answer(Sub() f.Button4.PerformClick())
    End Function

    ''' <summary>
    ''' A click on a control that has no PerformClick.
    ''' </summary>
    Private Shared Sub Click(c As Control)
        ' OnClick is protected, so reflection reaches it. Invoke dispatches to the control's own
        ' override.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The file names of the result lines, sorted.
    ''' </summary>
    Private Shared Function Found(f As Main) As String()
        ' The name is the text between the first "[" and the first "]". For example, "[a.txt]  in:
        ' \x" yields start 1 and length 5, giving "a.txt". Sorting frees the assertions from
        ' search order.
        Return f.RESULTS.Items.Cast(Of String)().Where(Function(l) l.Contains("]  in: \")).
            Select(Function(l) l.Substring(l.IndexOf("[") + 1, l.IndexOf("]") - l.IndexOf("[") - 1)).OrderBy(Function(n) n).ToArray()
    End Function

    ''' <summary>
    ''' A new folder holding the files given as name, content, name, content...
    ''' </summary>
    Private Function Folder(ParamArray files As String()) As String
        Dim dir As String = Path.Combine(root, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' Arguments come in name and content pairs. An odd count would index past the end at
        ' files(n + 1).
        For n As Integer = 0 To files.Length - 1 Step 2
            Dim name As String = Path.Combine(dir, files(n))
            ' A name such as "sub\d.txt" needs its subfolder created first.
            Directory.CreateDirectory(Path.GetDirectoryName(name))
            File.WriteAllText(name, files(n + 1))
        Next
        Return dir
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(root) Then Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub StartShowsHeaderWelcomeSpeedAndTrialState()
        Dim f As Main = Start()
        Assert.Equal("Windows Grep Command", f.lblTITLE.Text)
        Assert.Equal("Searches the contents of your files for a keyword.", f.lblShortDesc.Text)
        ' The tests read status lines at index 0, where the newest one stands.
        Assert.EndsWith(" - Welcome to Windows Grep Command.", f.RESULTS.Items(0))
        Assert.Equal(9, f.SIZELIMIT.Items.Count)
        Assert.Equal("Avoid files larger than 500 KB", f.SIZELIMIT.Text)
        Assert.False(f.chkRecursive.Checked)
    End Sub

    <Fact>
    Public Sub SearchListsEachMatchingFileWithTheCount()
        Dim f As Main = Start()
        ' The trial shows exactly one thank-you box per search. b.log lacks the keyword and is not
        ' listed.
        Dim said = Search(f, "some text", Folder("a.txt", "has some text", "e.html", "<p>some text</p>", "b.log", "nothing"))
        Assert.StartsWith("Thank you for trying Windows Grep Command.", said.Single())
        Assert.Equal({"a.txt", "e.html"}, Found(f))
        Assert.Equal("2", f.Label3.Text)
        Assert.Equal("Results Found: 2", f.Label10.Text)
        Assert.EndsWith(" - Search Complete.", f.RESULTS.Items(0))
        Assert.Equal("Search", f.Button4.Text)
    End Sub

    <Fact>
    Public Sub SearchKeywordIgnoresCase()
        Dim f As Main = Start()
        Search(f, "Some Text", Folder("a.txt", "has some text"))
        Assert.Equal({"a.txt"}, Found(f))
    End Sub

    <Fact>
    Public Sub SearchChecksKeywordAndDirectoryFirst()
        Dim f As Main = Start()
        Dim dir As String = Folder("a.txt", "some text")
        ' A keyword of only a space counts as empty. Each failed check shows its own single
        ' message.
        Assert.StartsWith("Please enter a keyword.", Search(f, " ", dir).Single())
        Assert.StartsWith("Please enter a directory to search in.", Search(f, "some text", "").Single())
        Assert.StartsWith("Directory not found!", Search(f, "some text", Path.Combine(dir, "missing")).Single())
        ' Only the welcome line remains, so no failed check added a status line.
        Assert.Equal(1, f.RESULTS.Items.Count)
    End Sub

    <Fact>
    Public Sub FiltersSkipBinaryLargeMaskedAndUnlistedFiles()
        ' big.txt is over 2000 bytes, so the smallest size limit, at index 0, must exclude it.
        ' c.png is skipped even though it holds the keyword.
        Dim dir As String = Folder("a.txt", "some text", "e.html", "some text", "c.png", "some text", "big.txt", "some text" & Space(2000))
        Dim f As Main = Start()
        f.SIZELIMIT.SelectedIndex = 0
        Search(f, "some text", dir)
        Assert.Equal({"a.txt", "e.html"}, Found(f))
        f.tMask.Text = "a"
        Search(f, "some text", dir)
        Assert.Equal({"a.txt"}, Found(f))
        f.tMask.Text = "*"
        f.RadioButton2.Checked = True
        ' RadioButton2 limits the search to the listed extensions, given here comma-separated with
        ' spaces.
        f.tTypes.Text = "txt, log"
        Search(f, "some text", dir)
        Assert.Equal({"a.txt"}, Found(f))
        f.tTypes.Text = "html"
        Search(f, "some text", dir)
        Assert.Equal({"e.html"}, Found(f))
    End Sub

    <Fact>
    Public Sub TrialListsThreeResultsAtMost()
        Dim f As Main = Start()
        ' Five files match, but the trial lists three and the count label agrees.
        Search(f, "some text", Folder("1.txt", "some text", "2.txt", "some text", "3.txt", "some text", "4.txt", "some text", "5.txt", "some text"))
        Assert.Equal(3, Found(f).Length)
        Assert.Equal("Results Found: 3", f.Label10.Text)
    End Sub

    <Fact>
    Public Sub TrialRefusesRecursiveSearch()
        Dim f As Main = Start()
        ' The click is refused: the box stays unchecked and an upgrade notice is logged.
        Click(f.chkRecursive)
        Assert.False(f.chkRecursive.Checked)
        Assert.EndsWith(" - Please upgrade to enable recursive directory searching.", f.RESULTS.Items(0))
        ' Setting Checked in code bypasses the click check. The search still ignores the sub
        ' folder.
        f.chkRecursive.Checked = True
        Search(f, "some text", Folder("a.txt", "some text", Path.Combine("sub", "d.txt"), "some text"))
        Assert.Equal({"a.txt"}, Found(f))
    End Sub

    <Fact>
    Public Sub CancelStopsTheSearch()
        Dim f As Main = Start()
        ' A second click that comes in before the search has stopped starts no other search.
        AddHandler f.Label3.TextChanged, Sub() If f.Label3.Text = "1" Then f.Button4.PerformClick() : f.Button4.PerformClick()
        Assert.Single(Search(f, "some text", Folder("a.txt", "some text", "e.html", "some text")))
        Assert.Single(Found(f))
        Assert.Contains(f.RESULTS.Items.Cast(Of String)(), Function(l) l.EndsWith(" - Search Canceled."))
        ' After the cancel, the search button is usable again.
        Assert.True(f.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub OpenAndBrowseTakeOnlyASelectedResult()
        Dim f As Main = Start()
        ' Without a selected result, Button2 and Button1 each show one message.
        Assert.Equal({"No valid result is selected."}, Answer(Sub() f.Button2.PerformClick()))
        Assert.Equal({"No valid result is selected."}, Answer(Sub() f.Button1.PerformClick()))
        Search(f, "some text", Folder("a.txt", "some text"))
        ' Any line holding "in: \" is a result line.
        f.RESULTS.SelectedItem = f.RESULTS.Items.Cast(Of String)().First(Function(l) l.Contains("in: \"))
        Assert.Empty(Answer(Sub() f.Button2.PerformClick()))
        Assert.Empty(Answer(Sub() f.Button1.PerformClick()))
    End Sub

    <Fact>
    Public Sub BrowseFillsTheDirectoryBox()
        Dim f As Main = Start()
        Dim dir As String = Folder("a.txt", "x")
        ' The preset path is what the accepted browser dialog returns into the directory box.
        f.FolderBrowserDialog1.SelectedPath = dir
        Answer(Sub() f.Button3.PerformClick())
        Assert.Equal(dir, f.tDirectory.Text)
    End Sub

    <Fact>
    Public Sub ResetSetsTheMaskToAll()
        Dim f As Main = Start()
        f.tMask.Text = "log"
        f.Button5.PerformClick()
        Assert.Equal("*", f.tMask.Text)
    End Sub

    <Fact>
    Public Sub SearchTypesShowTheTypesPanelOnlyForSpecificExtensions()
        Dim f As Main = Start()
        f.RadioButton2.Checked = True
        Assert.True(f.Panel2.Visible)
        ' Focus can move only because Start showed the form.
        Assert.True(f.tTypes.Focused)
        f.RadioButton1.Checked = True
        Assert.False(f.Panel2.Visible)
    End Sub

    <Fact>
    Public Sub BuyItNowAndTheLinkGoOnWithoutABrowser()
        Dim f As Main = Start()
        ' Neither the order button nor the link may raise a message box, and the form must stay
        ' open.
        Assert.Empty(Answer(Sub()
                                f.ORDERBUTTON.PerformClick()
                                Click(f.lblURL)
                            End Sub))
        Assert.True(f.Visible)
    End Sub
End Class
