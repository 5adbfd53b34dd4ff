Imports Microsoft.Win32

''' <summary>
''' One test for each job of shared/JOBS.md, through the form RenameFile as the program joins it:
''' the real buttons, boxes and the real file dialog. A timer answers whatever box or dialog the
''' form opens, as a user would.
''' </summary>
Public Class RenameFileTests
    ''' <summary>
    ''' The form under test. Start creates it, and TearDown disposes only the instance held here, so
    ''' a test that starts the form twice must dispose the first one itself.
    ''' </summary>
    Private form As Global.RenameFile.RenameFile
    ''' <summary>
    ''' A new directory under the temp path for each test, so tests never see each other's files;
    ''' TearDown deletes it recursively.
    ''' </summary>
    Private folder As String
    ''' <summary>
    ''' Tick events are window messages, so they still arrive while a modal box or dialog runs its
    ''' own message loop, which lets Answer close boxes the test itself is blocked on.
    ''' </summary>
    Private WithEvents answerer As Timer
    Private boxes As Integer            'message boxes seen and closed
    Private shown As String()           'files the file dialog listed last
    ''' <summary>
    ''' Add queues two entries per call, the folder and then the quoted names, and Answer types one
    ''' per tick, so filling the dialog takes two ticks.
    ''' </summary>
    Private typed As New Queue(Of String)   'what is typed into the file dialog, one entry a tick

    <SetUp>
    Public Sub SetUp()
        ' The dot is removed from the random name so the directory name has no extension part.
        folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "rf" & IO.Path.GetRandomFileName().Replace(".", ""))).FullName
        ' The timer starts before any form exists, so a box opened while the form is being built
        ' is also answered and counted.
        answerer = New Timer With {.Interval = 100}
        boxes = 0
        answerer.Start()
    End Sub

    <TearDown>
    Public Sub TearDown()
        answerer.Dispose()
        form?.Dispose()
        IO.Directory.Delete(folder, True)
    End Sub

    ' Opens the form as the start does.
    Private Sub Start()
        form = New Global.RenameFile.RenameFile()
        form.Show()
    End Sub

    ' Closes message boxes; in the file dialog types the next entry into the file name and opens.
    Private Sub Answer() Handles answerer.Tick
        ' Every open form other than the one under test counts as a box or dialog. ToArray takes a
        ' snapshot because closing a form changes OpenForms during the loop.
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot form).ToArray()
            Dim view = box.Controls.OfType(Of ListView)().FirstOrDefault()
            ' A form without a ListView is taken to be a message box; one with a ListView is taken
            ' to be the file dialog.
            If view Is Nothing Then
                boxes += 1
                box.Close()
            ElseIf typed.Count > 0 Then
                ' The listing is recorded before typing, so a test can check which files the
                ' filter let through.
                shown = view.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                ' The exact-type check skips ComboBox subclasses, and the DropDown style picks the
                ' editable file-name box over drop-down-list boxes.
                box.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = typed.Dequeue()
                box.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            End If
        Next
    End Sub

    ' Makes the files in the folder and adds them with the Thêm button: the folder, then the names.
    Private Sub Add(ParamArray names() As String)
        For Each n In names
            ' Empty files are enough, because only the names matter to the dialog and the rename.
            IO.File.WriteAllText(IO.Path.Combine(folder, n), "")
        Next
        typed.Enqueue(folder)
        ' For example, Add("b.txt", "a.md") types "b.txt" "a.md", each name quoted and separated
        ' by a space.
        typed.Enqueue(String.Join(" ", names.Select(Function(n) """" & n & """")))
        ' The tests read the rows as soon as this returns, so they rely on the dialog being modal
        ' and answered by the timer meanwhile.
        form.Butadd.PerformClick()
    End Sub

    Private Function Rows() As String()
        ' Each row is given as "original>new"; subitem 1 is the New name column.
        Return form.LV.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & ">" & i.SubItems(1).Text).ToArray()
    End Function

    Private Function Previews() As String()
        Return form.LV.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function

    Private Function Checks() As Boolean()
        Return form.LV.Items.Cast(Of ListViewItem)().Select(Function(i) i.Checked).ToArray()
    End Function

    <Test>
    Public Sub StartOpensWithIconAreaAndActionAndNoBox()
        Start()
        ' Lets pending messages run, so a box the start opened would be answered and counted
        ' before the checks.
        Application.DoEvents()
        Assert.That(form.Icon.Size, [Is].EqualTo(New Size(32, 32)))
        ' The centre pixel of the icon is expected to be fully transparent.
        Assert.That(form.Icon.ToBitmap().GetPixel(16, 16).A, [Is].EqualTo(0))
        Assert.That(form.CbBarea.Text, [Is].EqualTo("Chỉ phần tên"))
        Assert.That(form.CbBaction.Text, [Is].EqualTo("Thêm vào ở đầu tiên"))
        Assert.That(form.Pnadd.Visible, [Is].True)
        Assert.That(boxes, [Is].EqualTo(0))
    End Sub

    ' Starts the form with the registry value Language set to the given name, then puts it back.
    Private Sub StartIn(language As String)
        Const key = "HKEY_CURRENT_USER\Software\VELDEDEX\RegToy"
        ' With Nothing as the default, old is Nothing both when the key is missing and when only
        ' the value is missing.
        Dim old = Registry.GetValue(key, "Language", Nothing)
        Registry.SetValue(key, "Language", language)
        ' The value is restored right after Start, so the form must read it while it is being
        ' built; Finally restores it even if the constructor throws.
        Try
            Start()
        Finally
            If old Is Nothing Then
                ' The key exists here because SetValue created it, so only the value is removed
                ' and the registry is left as it was.
                Registry.CurrentUser.OpenSubKey("Software\VELDEDEX\RegToy", True).DeleteValue("Language")
            Else
                Registry.SetValue(key, "Language", old)
            End If
        End Try
    End Sub

    <Test>
    Public Sub LanguageFileGivesTheTextsAndAMissingOneABox()
        StartIn("English")
        Assert.That(boxes, [Is].EqualTo(0))
        Assert.That(form.CbBarea.Text, [Is].EqualTo("Name only"))
        ' Index 25 is the action that IndexTemplateWithLettersOrNumbers uses to number names.
        Assert.That(form.CbBaction.Items(25), [Is].EqualTo("Add a number index to the name"))
        Assert.That(form.Lbreplace.Text, [Is].EqualTo("Replace" & vbNewLine & vbNewLine & "With"))
        Assert.That(form.LV.Columns(1).Text, [Is].EqualTo("New name"))
        Assert.That(form.Butslnone.Text, [Is].EqualTo("Select none"))
        form.Dispose()
        ' A language with no file gives exactly one box, and the texts keep their defaults.
        StartIn("Nowhere")
        Assert.That(boxes, [Is].EqualTo(1))
        Assert.That(form.CbBarea.Text, [Is].EqualTo("Chỉ phần tên"))
    End Sub

    <Test>
    Public Sub AddFilesShowsOnlyFilteredFilesAndPreviews()
        Start()
        ' c.doc exists before the dialog opens but does not match the filter, so the dialog does
        ' not list it.
        IO.File.WriteAllText(IO.Path.Combine(folder, "c.doc"), "")
        form.TBfilter.Text = "*.txt;*.md"
        form.TBtext.Text = "new_"
        Add("b.txt", "a.md")
        Assert.That(shown, [Is].EquivalentTo({"a.md", "b.txt"}))
        ' Rows come out sorted by name (a.md before b.txt), not in the order they were typed.
        Assert.That(Rows(), [Is].EqualTo({"a.md>new_a.md", "b.txt>new_b.txt"}))
        form.CbBaction.SelectedIndex = 3
        Add("c.txt")
        ' Adding a file recomputes the preview of every row with the current action.
        Assert.That(Rows(), [Is].EqualTo({"a.md>a.md", "b.txt>b.txt", "c.txt>c.txt"}))
    End Sub

    <Test>
    Public Sub RemoveRowsRecomputesThePreview()
        Start()
        form.CbBaction.SelectedIndex = 23
        ' Action 23 numbers from 1 with no padding by default; after the middle row is removed,
        ' c.txt moves from 3 to 2.
        Add("a.txt", "b.txt", "c.txt")
        form.LV.Items(1).Selected = True
        form.Butdel.PerformClick()
        Assert.That(Rows(), [Is].EqualTo({"a.txt>1.txt", "c.txt>2.txt"}))
    End Sub

    <Test>
    Public Sub SelectAllLeavesRedRowsAndSelectNoneClearsAll()
        Start()
        form.CbBaction.SelectedIndex = 5
        form.NUDlength.Value = 1
        ' Deleting the last name character gives a.txt and A.txt, which collide when case is
        ' ignored.
        Add("a1.txt", "A2.txt", "b.txt")
        form.Butcheck.PerformClick()
        form.Butslnone.PerformClick()
        Assert.That(Checks(), [Is].EqualTo({False, False, False}))
        form.Butslall.PerformClick()
        ' Select all checks only the rows that are not red.
        Assert.That(Checks(), [Is].EqualTo({False, False, True}))
    End Sub

    <Test>
    Public Sub CheckTurnsEqualNewNamesRedAndKeepsThemUnchecked()
        Start()
        form.CbBaction.SelectedIndex = 5
        form.NUDlength.Value = 1
        Add("a1.txt", "A2.txt", "b.txt")
        Assert.That(Previews(), [Is].EqualTo({"a.txt", "A.txt", "b.txt"}))
        form.Butcheck.PerformClick()
        Assert.That(form.LV.Items.Cast(Of ListViewItem)().Select(Function(i) i.BackColor), [Is].EqualTo({Color.Red, Color.Red, Color.White}))
        Assert.That(Checks(), [Is].EqualTo({False, False, True}))
        form.LV.Items(0).Checked = True
        ' A red row refuses to stay checked.
        Assert.That(form.LV.Items(0).Checked, [Is].False)
        form.CbBaction.SelectedIndex = 15
        form.Butcheck.PerformClick()
        Assert.That(form.LV.Items.Cast(Of ListViewItem)().Select(Function(i) i.BackColor), [Is].EqualTo({Color.White, Color.White, Color.White}))
        ' Once the collision is gone, Check clears the red and checks the rows again.
        Assert.That(Checks(), [Is].EqualTo({True, True, True}))
    End Sub

    <Test>
    Public Sub AreaLimitsTheActionToItsPart()
        Start()
        form.CbBaction.SelectedIndex = 15
        Add("ab.txt", "c.md", "README")
        ' In the default area the extension is untouched, and README has no extension to keep
        ' apart.
        Assert.That(Previews(), [Is].EqualTo({"AB.txt", "C.md", "README"}))
        form.CbBarea.SelectedIndex = 0
        Assert.That(Previews(), [Is].EqualTo({"AB.TXT", "C.MD", "README"}))
        form.CbBarea.SelectedIndex = 2
        ' Area 2 changes only the extension; README gets an empty extension, which the preview
        ' shows as a trailing dot.
        Assert.That(Previews(), [Is].EqualTo({"ab.TXT", "c.MD", "README."}))
    End Sub

    <Test>
    Public Sub AddTextAtBeginningEndOrPosition()
        Start()
        Add("ab.txt", "cde.txt")
        form.TBtext.Text = "x"
        Assert.That(Previews(), [Is].EqualTo({"xab.txt", "xcde.txt"}))
        form.CbBaction.SelectedIndex = 1
        Assert.That(Previews(), [Is].EqualTo({"abx.txt", "cdex.txt"}))
        form.CbBaction.SelectedIndex = 2
        form.NUDindex.Value = 1
        Assert.That(Previews(), [Is].EqualTo({"axb.txt", "cxde.txt"}))
        form.NUDindex.Value = 3
        ' Position 3 is past the end of "ab", so that name is unchanged, but it equals the length
        ' of "cde", so the text is appended there.
        Assert.That(Previews(), [Is].EqualTo({"ab.txt", "cdex.txt"}))
    End Sub

    <Test>
    Public Sub DeleteCharactersAndRevertAnEmptyName()
        Start()
        Add("ab.txt", "cde.txt")
        form.CbBaction.SelectedIndex = 4
        form.NUDlength.Value = 1
        Assert.That(Previews(), [Is].EqualTo({"b.txt", "de.txt"}))
        form.CbBaction.SelectedIndex = 5
        Assert.That(Previews(), [Is].EqualTo({"a.txt", "cd.txt"}))
        form.CbBaction.SelectedIndex = 6
        form.NUDindex.Value = 1
        Assert.That(Previews(), [Is].EqualTo({"a.txt", "ce.txt"}))
        form.CbBaction.SelectedIndex = 4
        form.NUDlength.Value = 2
        ' Deleting two characters from "ab" would leave an empty name, so the original is kept.
        Assert.That(Previews(), [Is].EqualTo({"ab.txt", "e.txt"}))
        form.NUDlength.Value = 3
        Assert.That(Previews(), [Is].EqualTo({"ab.txt", "cde.txt"}))
    End Sub

    <Test>
    Public Sub KeepCharactersAtBeginningEndOrPosition()
        Start()
        Add("ab.txt", "cde.txt")
        form.CbBaction.SelectedIndex = 8
        form.NUDlength.Value = 1
        Assert.That(Previews(), [Is].EqualTo({"a.txt", "c.txt"}))
        form.CbBaction.SelectedIndex = 9
        Assert.That(Previews(), [Is].EqualTo({"b.txt", "e.txt"}))
        form.CbBaction.SelectedIndex = 10
        form.NUDindex.Value = 1
        form.NUDlength.Value = 2
        ' From position 1, two characters fit in "cde" but not in "ab", so "ab" is left unchanged.
        Assert.That(Previews(), [Is].EqualTo({"ab.txt", "de.txt"}))
    End Sub

    <Test>
    Public Sub ReplaceEveryOccurrenceUnlessTheSearchIsEmpty()
        Start()
        Add("aba.txt", "cd.txt")
        form.CbBaction.SelectedIndex = 12
        form.TBreplace.Text = "a"
        form.TBwith.Text = "zz"
        Assert.That(Previews(), [Is].EqualTo({"zzbzz.txt", "cd.txt"}))
        form.TBreplace.Text = ""
        ' An empty search string leaves every name unchanged.
        Assert.That(Previews(), [Is].EqualTo({"aba.txt", "cd.txt"}))
    End Sub

    <Test>
    Public Sub ChangeCase()
        Start()
        Add("aBcé.txt", "hELLO.txt", ".x")
        form.CbBaction.SelectedIndex = 14
        ' ".x" has an empty name part, so it never changes, and it sorts first.
        Assert.That(Previews(), [Is].EqualTo({".x", "abcé.txt", "hello.txt"}))
        form.CbBaction.SelectedIndex = 15
        Assert.That(Previews(), [Is].EqualTo({".x", "ABCÉ.txt", "HELLO.txt"}))
        form.CbBaction.SelectedIndex = 16
        Assert.That(Previews(), [Is].EqualTo({".x", "Abcé.txt", "Hello.txt"}))
        form.CbBaction.SelectedIndex = 18
        Assert.That(Previews(), [Is].EqualTo({".x", "AbCé.txt", "Hello.txt"}))
    End Sub

    <Test>
    Public Sub FirstLetterOfEachWordAfterSpacesSymbolsOrMarks()
        Start()
        Add("my file_x-y.txt", "a1b.txt", ".x")
        form.CbBaction.SelectedIndex = 17
        Assert.That(Previews(), [Is].EqualTo({".x", "A1b.txt", "My File_x-y.txt"}))
        form.RBothersymbols.PerformClick()
        ' With other symbols selected, any non-letter, including a digit, starts a new word.
        Assert.That(Previews(), [Is].EqualTo({".x", "A1B.txt", "My File_X-Y.txt"}))
        form.RBmarksymbols.PerformClick()
        form.TBmarksymbols.Text = " _  -"
        ' Runs of spaces are reduced, so " _  -" becomes "_ -".
        Assert.That(form.TBmarksymbols.Text, [Is].EqualTo("_ -"))
        ' Only the listed marks start words now, so the space no longer does.
        Assert.That(Previews(), [Is].EqualTo({".x", "A1b.txt", "My file_X-Y.txt"}))
    End Sub

    <Test>
    Public Sub ReverseCharacters()
        Start()
        Add("abc.txt", "de.md")
        form.CbBaction.SelectedIndex = 20
        Assert.That(Previews(), [Is].EqualTo({"cba.txt", "ed.md"}))
    End Sub

    <Test>
    Public Sub LetterSequenceFromTheStartLettersPadded()
        Start()
        Add("x.txt", "y.txt", "z.txt")
        form.CbBaction.SelectedIndex = 22
        form.TBbwc.Text = "z"
        form.NUDpad.Value = 3
        ' Letters count up from "z" and are padded on the left with "a" to three characters: aaz,
        ' then aba.
        Assert.That(Previews(), [Is].EqualTo({"aaz.txt", "aba.txt", "abb.txt"}))
        form.CBuppercase.Checked = True
        ' Checking upper case also converts the start letters already in the box.
        Assert.That(form.TBbwc.Text, [Is].EqualTo("Z"))
        Assert.That(Previews(), [Is].EqualTo({"AAZ.txt", "ABA.txt", "ABB.txt"}))
        form.Buth1.PerformClick()
        Assert.That(boxes, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub NumberSequenceFromTheStartPadded()
        Start()
        Add("x.txt", "y.txt")
        form.CbBaction.SelectedIndex = 23
        form.NUDbwn.Value = 9
        form.NUDpad.Value = 2
        ' Counting starts at 9 with padding 2, giving 09 then 10.
        Assert.That(Previews(), [Is].EqualTo({"09.txt", "10.txt"}))
    End Sub

    <Test>
    Public Sub IndexTemplateWithLettersOrNumbers()
        Start()
        Add("cat.txt", "dog.txt")
        form.CbBaction.SelectedIndex = 25
        form.TBaddstt.Text = "#_"
        form.NUDpad.Value = 2
        ' "#" in the template becomes the padded index.
        Assert.That(Previews(), [Is].EqualTo({"01_cat.txt", "02_dog.txt"}))
        form.CbBaction.SelectedIndex = 24
        Assert.That(Previews(), [Is].EqualTo({"ab_cat.txt", "ac_dog.txt"}))
    End Sub

    <Test>
    Public Sub InvalidCharactersNeverStayInTheBoxes()
        Start()
        For Each box In {form.TBtext, form.TBreplace, form.TBwith, form.TBmarksymbols, form.TBaddstt}
            box.Text = "a/b" & ChrW(0)
            Assert.That(box.Text, [Is].EqualTo("ab"), box.Name)
        Next
        form.TBbwc.Text = "bC1d"
        ' With upper case off, the letter box keeps only lowercase letters, so C and 1 are
        ' dropped.
        Assert.That(form.TBbwc.Text, [Is].EqualTo("bd"))
        form.TBbwc.Text = "/"
        ' A box left empty falls back to "a".
        Assert.That(form.TBbwc.Text, [Is].EqualTo("a"))
    End Sub

    <Test>
    Public Sub OkRenamesTheCheckedFilesOnDisk()
        Start()
        form.CbBaction.SelectedIndex = 15
        Add("a.txt", "b.txt")
        form.Butslall.PerformClick()
        form.LV.Items(1).Checked = False
        form.ButOK.PerformClick()
        Assert.That(IO.Directory.GetFiles(folder).Select(AddressOf IO.Path.GetFileName), [Is].EquivalentTo({"A.txt", "b.txt"}))
        ' After renaming, a row shows the name on disk, and its preview is computed again from
        ' that name.
        Assert.That(Rows(), [Is].EqualTo({"A.txt>A.txt", "b.txt>B.txt"}))
        form.CbBaction.SelectedIndex = 1
        form.TBtext.Text = "_2"
        form.Butslall.PerformClick()
        form.ButOK.PerformClick()
        Assert.That(IO.Directory.GetFiles(folder).Select(AddressOf IO.Path.GetFileName), [Is].EquivalentTo({"A_2.txt", "b_2.txt"}))
        IO.File.WriteAllText(IO.Path.Combine(folder, "A_2_2.txt"), "")
        ' A_2.txt would become A_2_2.txt, which now exists.
        form.ButOK.PerformClick()
        Assert.That(boxes, [Is].EqualTo(1))
        ' After the collision box, no file is renamed, not even b_2.txt.
        Assert.That(IO.Directory.GetFiles(folder).Select(AddressOf IO.Path.GetFileName), [Is].EquivalentTo({"A_2.txt", "b_2.txt", "A_2_2.txt"}))
    End Sub
End Class
