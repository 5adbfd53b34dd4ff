Imports System.Runtime.InteropServices
Imports Microsoft.Win32
''' <summary>
''' Previews and renames the checked files of one folder. names holds the chosen part of each
''' current name, and newnames holds the generated part. Both are indexed by LV row.
''' </summary>
Public Class RenameFile
    Dim item As ListViewItem
    Dim names As New List(Of String)    'ten hien tai
    Dim newnames As New List(Of String) 'ten moi sau khi doi (hien tren LVsub)
    Dim namestam As New List(Of String) 'dung de sap xep
    ''' <summary>
    ''' Also the loop variable of many For Each loops and the buffer subdoiabc builds into.
    ''' </summary>
    Dim strtam As String    'dung de lataj bien string tam
    Dim dir As String       'dung de lay ten thu muc chua file can doi
    Dim mark() As String            'dung de chua dau hieu khi doi ten file
    Dim invalidchars() As Char = IO.Path.GetInvalidFileNameChars    'dung de chua ky tu cam trong ten file
    Dim inttam As Integer   'dung de chua bien int tam

    Private Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal procHandle As IntPtr, ByVal min As Integer, ByVal max As Integer) As Boolean

    Public ReadOnly Property language()
        Get
            ' Read from the registry on every access. An absent key or value gives the Vietnamese
            ' default, which keeps the designer texts.
            Return getvalue("HKEY_CURRENT_USER\Software\VELDEDEX\RegToy", "Language", "Việt Nam")
        End Get
    End Property
    'load
    Private Sub RenameFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Calls the parameterless Sub below, not the API declaration of the same name.
        Me.SetProcessWorkingSetSize()
        Me.Icon = My.Resources.rename
        If language <> "Việt Nam" Then
            Try
                loadlanguage() 'neu khong phai tieng Viet thi phai doi lai ngon ngu
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' Set after loadlanguage, because clearing and refilling the items drops any selection.
        ' Each assignment runs its SelectedIndexChanged handler.
        CbBarea.SelectedIndex = 1
        CbBaction.SelectedIndex = 0
    End Sub
    'doi lai ngon ngu
    Sub loadlanguage()
        Using sr As IO.StreamReader = IO.File.OpenText(My.Application.Info.DirectoryPath & "\Language\" & language & ".txt")   'mo file text
            Dim ob As Object    'object tam
            'dinh vi den vung can doi ngon ngu
            Do Until sr.ReadLine.ToUpper = "[RENAMEFILES]"
            Loop
            sr.ReadLine()

            'an hinh thay doi ngon ngu
            '===================================================================
            CbBarea.Items.Clear()
            ' Three area names, then 26 action names including the blank separators, so action indexes
            ' stay as in the designer.
            For i As Integer = 0 To 2
                CbBarea.Items.Add(sr.ReadLine())
            Next

            CbBaction.Items.Clear()
            For i As Integer = 0 To 25
                CbBaction.Items.Add(sr.ReadLine().Replace("{ENTER}", ""))
            Next
            ' One line per control in this order. {ENTER} becomes a line break here but is dropped for
            ' the action list.
            For Each ob In {Lbtext, Lblength, Lbindex, Lbreplace, GBfirstofwordupper, RBspace, RBothersymbols, RBmarksymbols, Lbbwc, CBuppercase, Lbpad, Lbaddstt, LV.Columns(0), LV.Columns(1), Butcheck, Lbnote1, Lbnote2, Lb1}
                ob.text = sr.ReadLine.Replace("{ENTER}", vbNewLine)
            Next
            ' Both start panels share the same caption.
            Lbbwn.Text = Lbbwc.Text
            '===================================================================
            'doi lai bon button general
            Dim gw() As String = loadgeneralword()
            ' Indexes count lines of the general section after the skipped line.
            ButOK.Text = gw(13)
            Butadd.Text = gw(5)
            Butdel.Text = gw(6)
            Butslall.Text = gw(7)
            Butslnone.Text = gw(8)

        End Using
    End Sub
    'ham load -general-
    Function loadgeneralword()
        Dim listgeneralword As New List(Of String)
        Using sr As IO.StreamReader = IO.File.OpenText(My.Application.Info.DirectoryPath & "\Language\" & language & ".txt")   'mo file text
            'dinh vi den vung can doi ngon ngu
            Do Until sr.ReadLine.ToUpper = "[GENERAL]"
            Loop
            sr.ReadLine()
            Dim s1 As String
            Do
                s1 = sr.ReadLine()
                ' Each line loses its first three characters. The END line is added too, as an empty
                ' entry, before the loop stops.
                listgeneralword.Add(s1.Substring(3))
            Loop Until s1 = "END"
        End Using
        Return listgeneralword.ToArray
    End Function
    ' load panel theo lua chon loai doi ten
    Private Sub CbBaction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBaction.SelectedIndexChanged
        loadpanel()
        ' Text is also empty for the blank separator entries of the list, so choosing one keeps
        ' the previous preview.
        If CbBaction.Text <> "" Then    'tranh truong hop nay xay ra truoc khi khoi dong form
            loadlv()
        End If
    End Sub
    Sub loadpanel()
        'panel nhap add 1 ky tu nao do #phuong phap 0 1 2
        Select Case CbBaction.SelectedIndex
            Case 0 To 2
                Pnadd.Show()
            Case Else
                Pnadd.Hide()
        End Select

        'panel nhap vi tri #phuong phap 2 6 10
        Select Case CbBaction.SelectedIndex
            Case 2, 6, 10
                Pnindex.Show()
            Case Else
                Pnindex.Hide()
        End Select

        'panel nhap so ky tu can xoa #phuong phap 4 5 6 8 9 10
        Select Case CbBaction.SelectedIndex
            Case 4, 5, 6, 8, 9, 10
                Pnlength.Show()
            Case Else
                Pnlength.Hide()
        End Select

        'panel thay the ky tu #phuong phap 12
        If CbBaction.SelectedIndex = 12 Then
            Pnreplace.Show()
        Else
            Pnreplace.Hide()
        End If

        'panel danh dau chu cai dau tieu cua tu #phuong phap 17
        If CbBaction.SelectedIndex = 17 Then
            GBfirstofwordupper.Show()
        Else
            GBfirstofwordupper.Hide()
        End If

        ' thiet lap abc
        If CbBaction.SelectedIndex = 22 Then    'panel thiet lap a => z 
            Pnbwc.Show()
        Else
            Pnbwc.Hide()
        End If

        'bat dau voi chu cai
        Select Case CbBaction.SelectedIndex
            Case 22, 24
                Pnbwc.Show()
            Case Else
                Pnbwc.Hide()
        End Select

        'bat dau voi n
        Select Case CbBaction.SelectedIndex
            Case 23, 25
                Pnbwn.Show()
            Case Else
                Pnbwn.Hide()
        End Select

        'so ky tu it nhat
        Select Case CbBaction.SelectedIndex
            Case 22, 23, 24, 25
                Pnpad.Show()
            Case Else
                Pnpad.Hide()
        End Select

        'add so thu tu abc 123
        Select Case CbBaction.SelectedIndex
            Case 24, 25
                Pnaddstt.Show()
            Case Else
                Pnaddstt.Hide()
        End Select

        'hien thi cac panel
        Dim py As Integer
        ' Panels stack in this order from y = 80, and each visible one pushes the next down by its
        ' height plus 5. Example: with Pnadd (height 23) and Pnindex shown, Pnindex lands at 108.
        Dim ob() As Object = {Pnadd, Pnindex, Pnlength, Pnreplace, GBfirstofwordupper, Pnaddstt, Pnbwc, Pnbwn, Pnpad}
        For counter As Integer = 0 To 8
            py = 80
            For i As Integer = 0 To counter - 1
                If ob(i).Visible Then
                    py += ob(i).Height + 5
                End If
            Next
            ob(counter).Location = New Point(5, py)
        Next
    End Sub
    Sub loadlv()    'tai lai list view sub
        newnames.Clear()    'load lai note names vi newname thay doi
        Select Case CbBaction.SelectedIndex
            'add to beginning
            Case 0
                lvaddtobeginning()
                'add to ending
            Case 1
                lvaddtoending()
                'add to any
            Case 2
                lvaddtoany()
                'del at beginning
            Case 4
                lvdelatbeginning()
                'del at ending
            Case 5
                lvdelatending()
                'del at any
            Case 6
                lvdelatany()
                'get at begin
            Case 8
                lvgetatbegin()
                'get at end
            Case 9
                lvgetatend()
                'get at any
            Case 10
                lvgetatany()
                'replace
            Case 12
                lvreplace()
                'lower
            Case 14
                lvlower()
                'upper
            Case 15
                lvupper()
                'first upper
            Case 16
                lvfirstupper()
                'first of word upper
            Case 17
                lvfirstofwordupper()
                'reverse case
            Case 18
                lvreversecase()
                'reverse word  
            Case 20
                lvreverseword()
                'abc list
            Case 22
                lvabclist()
                '123 list
            Case 23
                lv123list()
                'stt abc
            Case 24
                addsttabc()
                'stt 123
            Case 25
                addstt123()
                ' blank separator entries: the names stay as they are
            Case Else
                newnames.AddRange(names)
        End Select
        loadlvsub() 'load lai listview sub
    End Sub
    Sub loadlvsub() 'load lai list view sub
        Select Case CbBarea.SelectedIndex   'loai doi ten nao
            Case 0  'ten va file extension
                For i As Integer = 0 To LV.Items.Count - 1
                    ' newnames(i) must line up with LV.Items(i). names is built in LV.Items order,
                    ' so every generator must add exactly one entry per row.
                    LV.Items(i).SubItems(1).Text = newnames(i)
                Next
            Case 1  'chi file name
                For i As Integer = 0 To LV.Items.Count - 1
                    ' GetExtension keeps the dot, so the extension goes back unchanged.
                    LV.Items(i).SubItems(1).Text = newnames(i) & IO.Path.GetExtension(LV.Items(i).Text)
                Next
            Case 2  'chi phan extension
                For i As Integer = 0 To LV.Items.Count - 1
                    ' The dot is added back here because loadnames stripped it for this area.
                    LV.Items(i).SubItems(1).Text = IO.Path.GetFileNameWithoutExtension(LV.Items(i).Text) & "." & newnames(i)
                Next
        End Select
    End Sub
    Sub checkname() 'check trung ten
        'lay all object check
        Dim i, j As Integer
        ' Every check starts from all rows checked and white.
        For Each item In LV.Items
            item.BackColor = Color.White
            item.Checked = True
        Next
        ' New names are compared ignoring case, as Windows does. Both rows of a duplicate pair are
        ' unchecked and turned red. Only names within the list are compared.
        For i = 0 To LV.Items.Count - 2     'phan tu dung cuoi khong can check vi i = j
            If LV.Items.Item(i).Checked Then
                strtam = LV.Items(i).SubItems(1).Text.ToLower
                For j = i + 1 To LV.Items.Count - 1
                    If LV.Items(j).SubItems(1).Text.ToLower = strtam Then
                        LV.Items(j).Checked = False
                        LV.Items(j).BackColor = Color.Red
                        LV.Items(i).Checked = False
                        LV.Items(i).BackColor = Color.Red
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub TBtext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBtext.TextChanged
        'dam bao ky tu nhan vao la hop le , khong phai la |:*"?/\><
        Dim strtam As String = TBtext.Text
        ' Removes invalid characters that arrive by paste.
        For Each c As Char In invalidchars
            strtam = strtam.Replace(c, "")
        Next
        TBtext.Text = strtam
        'tai lai list view sub
        newnames.Clear()
        Select Case CbBaction.SelectedIndex
            'add to beginning
            Case 0
                lvaddtobeginning()
                'add to ending
            Case 1
                lvaddtoending()
                'add to any
            Case 2
                lvaddtoany()
        End Select
        loadlvsub()
    End Sub
    'click button check
    Private Sub Butcheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcheck.Click
        checkname()
    End Sub
    'them ten file can doi ten
    Private Sub Butadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butadd.Click
        ' The dialog filter needs description|pattern pairs, so the pattern serves as its own
        ' description.
        OFD.Filter = TBfilter.Text & "|" & TBfilter.Text
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' All files chosen in one dialog come from one folder; dir holds it for the whole
            ' list.
            dir = IO.Path.GetDirectoryName(OFD.FileNames(0))
            For Each s As String In OFD.FileNames
                strtam = IO.Path.GetFileName(s)
                ' The new-name column starts equal to the current name, so the subitem exists
                ' before loadlvsub writes into it. Adding the same file twice gives two equal
                ' rows, which checkname marks red.
                LV.Items.Add(strtam).SubItems.Add(strtam) 'cho vao 2 cai ten luon de check cho de check
            Next
            loadnames()
        End If
    End Sub
    'button select all
    Private Sub Butslall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butslall.Click
        For Each item In LV.Items
            ' Red rows are skipped; the ItemChecked handler would uncheck them anyway.
            If item.BackColor <> Color.Red Then
                item.Checked = True
            End If
        Next
    End Sub
    'button select none
    Private Sub Butslnone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butslnone.Click
        For Each item In LV.Items
            item.Checked = False
        Next
    End Sub
    'khong cho check khi mau do
    Private Sub LV_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LV.ItemChecked
        ' Red rows stay unchecked whatever checks them.
        If e.Item.BackColor = Color.Red Then
            e.Item.Checked = False
        End If
    End Sub
    'doi loai ten cu mang can doi , vi du toan bo ten , extension , ....
    Private Sub CbBarea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBarea.SelectedIndexChanged
        loadnames()
    End Sub
    'tai lai cai mang chua names
    Sub loadnames()
        names.Clear()
        Select Case CbBarea.SelectedIndex
            Case 0  'toan bo ten
                For Each item In LV.Items
                    names.Add(IO.Path.GetFileName(item.Text))
                Next
            Case 1  'chi phan ten , loai bo extension
                For Each item In LV.Items
                    names.Add(IO.Path.GetFileNameWithoutExtension(item.Text))
                Next
            Case 2  'tai lai names , lay phan extension
                For Each item In LV.Items
                    ' GetExtension returns the dot as well, e.g. ".txt"; TrimStart drops it so names
                    ' holds "txt". A name without an extension gives "".
                    names.Add(IO.Path.GetExtension(item.Text).TrimStart("."))
                Next
        End Select
        loadlv()
    End Sub
    'thay doi do dai o nhieu lua chon
    Private Sub NUDlength_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDlength.ValueChanged
        newnames.Clear()    'load lai note names vi newname thay doi
        Select Case CbBaction.SelectedIndex
            'del at beginning
            Case 4
                lvdelatbeginning()
                'del at ending
            Case 5
                lvdelatending()
                'del at any
            Case 6
                lvdelatany()
                'get at begin
            Case 8
                lvgetatbegin()
                'get at end
            Case 9
                lvgetatend()
                'get at any
            Case 10
                lvgetatany()
        End Select
        loadlvsub() 'load lai listview sub
    End Sub
    'thay doi vi tri o nhieu lua chon
    Private Sub NUDindex_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDindex.ValueChanged
        newnames.Clear()    'load lai note names vi newname thay doi
        Select Case CbBaction.SelectedIndex
            'add to any
            Case 2
                lvaddtoany()
                'del at any
            Case 6
                lvdelatany()
                'get at any
            Case 10
                lvgetatany()
        End Select
        loadlvsub() 'load lai listview sub
    End Sub
    ' xoa
    Private Sub Butdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        For Each item In LV.SelectedItems 'xoa nhung phan da chon trong list view
            names.Remove(item.Text)
            item.Remove()
        Next
        ' Rebuilds names and the preview so indexes match the remaining rows.
        loadnames()
    End Sub
    'OK
    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Try
            For Each item In LV.Items
                If item.Checked Then    'chi rename nhung muc check
                    ' Every item is renamed inside the one folder held in dir, so all listed files
                    ' must sit in the folder of the last add. An exception here, e.g. a new name
                    ' that is taken, stops the loop and is shown; items already renamed keep their
                    ' new text.
                    rename(dir, item.Text, item.SubItems(1).Text)
                    ' The row now shows the name on disk, so the loadnames that follows works from the
                    ' renamed files.
                    item.Text = item.SubItems(1).Text   'cho cai ten moi vao ten hien thoi
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        loadnames() 'load lai cai names
    End Sub

    'rename ###########################################
    Sub rename(ByVal folder As String, ByVal currentname As String, ByVal newname As String)    'dung rename files
        'neu the thi se thanh loi
        If currentname.ToLower = newname.ToLower Then
            ' Windows file names ignore case, so renaming straight to a name that differs only in
            ' case finds the target already present. Going through a temporary name avoids that.
            ' The second argument of RenameFile is a bare name in the same folder, not a path.
            My.Computer.FileSystem.RenameFile(folder & "\" & currentname, currentname & ".RTtemp")
            My.Computer.FileSystem.RenameFile(folder & "\" & currentname & ".RTtemp", newname)
        Else
            My.Computer.FileSystem.RenameFile(folder & "\" & currentname, newname)
        End If
    End Sub
    'add to beginning ###########################################
    'lv
    Sub lvaddtobeginning()
        For Each strtam In names
            newnames.Add(addtobeginning(strtam, TBtext.Text))
        Next
    End Sub
    'ham xu ly add to beginning
    Function addtobeginning(ByVal s As String, ByVal newletter As String) As String
        Return newletter & s
    End Function

    'add to ending ###########################################
    'lv
    Sub lvaddtoending()
        For Each strtam In names
            newnames.Add(addtoending(strtam, TBtext.Text))
        Next
    End Sub
    'ham xu ly add to ending
    Function addtoending(ByVal s As String, ByVal newletter As String) As String
        Return s & newletter
    End Function

    'add to any ###########################################
    'lv
    Sub lvaddtoany()
        For Each strtam In names
            newnames.Add(addtoany(strtam, TBtext.Text, NUDindex.Value))
        Next
    End Sub
    'ham xu ly add to any
    Function addtoany(ByVal s As String, ByVal newletter As String, ByVal index As Integer) As String
        ' An index past the end leaves the name as is, and an index equal to the length appends.
        ' Example: "abc", index 3, text "x" gives "abcx".
        If index > s.Length Then
            Return s
        Else
            Return s.Insert(index, newletter)
        End If
    End Function

    'delete at beginning   ###########################################
    Sub lvdelatbeginning()
        For Each strtam In names
            newnames.Add(delatbeginning(strtam, NUDlength.Value))
        Next
        ' The check is skipped for the extension area, where an empty result is kept and the
        ' preview ends in a bare dot.
        If CbBarea.SelectedIndex < 2 Then
            checkvalidname()
        End If
    End Sub
    'ham xu ly xoa o beginning
    Function delatbeginning(ByVal s As String, ByVal length As Integer) As String
        ' Cutting more than the name holds leaves it unchanged. Cutting exactly all of it gives
        ' "", which checkvalidname reverts. Example: "abcdef", 2 gives "cdef".
        If length > s.Length Then
            Return s
        Else
            Return s.Substring(length)
        End If
    End Function

    'delete at ending   ###########################################
    Sub lvdelatending()
        For Each strtam In names
            newnames.Add(delatending(strtam, NUDlength.Value))
        Next
        If CbBarea.SelectedIndex < 2 Then
            checkvalidname()
        End If
    End Sub
    'ham xu ly xoa o ending
    Function delatending(ByVal s As String, ByVal length As Integer) As String
        If length > s.Length Then
            Return s
        Else
            Return s.Substring(0, s.Length - length)
        End If
    End Function

    'delete at any ###########################################
    Sub lvdelatany()
        For Each strtam In names
            newnames.Add(delatany(strtam, NUDindex.Value, NUDlength.Value))
        Next
        If CbBarea.SelectedIndex < 2 Then
            checkvalidname()
        End If
    End Sub
    'ham xu ly xoa o any
    Function delatany(ByVal s As String, ByVal index As Integer, ByVal length As Integer) As String
        If index = 0 Then   'xu ly mot so truong hop dac biet
            Return delatbeginning(s, length)
        ElseIf index + length > s.Length Then
            Return s
        End If
        ' Example: "abcdef", index 2, length 3 gives "abf". Index 4, length 3 runs past the end
        ' and leaves the name unchanged.
        Return s.Substring(0, index) & s.Substring(index + length)
    End Function

    'get at beginning ###########################################
    Sub lvgetatbegin()
        For Each strtam In names
            newnames.Add(getatbegin(strtam, NUDlength.Value))
        Next
        If CbBarea.SelectedIndex < 2 Then
            checkvalidname()
        End If
    End Sub
    'ham xu ly lay o beginning
    Function getatbegin(ByVal s As String, ByVal length As Integer) As String
        If length > s.Length Then
            Return s
        Else
            Return s.Substring(0, length)
        End If
    End Function

    'get at ending ###########################################
    Sub lvgetatend()
        For Each strtam In names
            newnames.Add(getatend(strtam, NUDlength.Value))
        Next
        If CbBarea.SelectedIndex < 2 Then
            checkvalidname()
        End If
    End Sub
    'ham xu ly lay o ending
    Function getatend(ByVal s As String, ByVal length As Integer) As String
        If length > s.Length Then
            Return s
        Else
            ' Example: "abcdef", 2 gives "ef".
            Return s.Substring(s.Length - length)
        End If
    End Function

    'get at any ###########################################
    Sub lvgetatany()
        For Each strtam In names
            newnames.Add(getatany(strtam, NUDindex.Value, NUDlength.Value))
        Next
        If CbBarea.SelectedIndex < 2 Then
            checkvalidname()
        End If
    End Sub
    'ham xu ly lay o any
    Function getatany(ByVal s As String, ByVal index As Integer, ByVal length As Integer) As String
        If index = 0 Then   'xu ly mot so truong hop dac biet
            Return getatbegin(s, length)
        ElseIf index + length > s.Length Then
            Return s
        Else
            ' Example: "abcdef", index 2, length 3 gives "cde".
            Return s.Substring(index, length)
        End If
    End Function

    'check valid name ###########################################
    'dung xu ly cac truong hop ten rong
    Sub checkvalidname()    'xu ly ky tu rong
        For i As Integer = 0 To newnames.Count - 1
            ' Restores the original when the name part would be empty, e.g. cutting all of "abc",
            ' or a result like ".txt" in the whole-name area. Relies on names and newnames sharing
            ' indexes.
            If IO.Path.GetFileNameWithoutExtension(newnames(i)) = "" Then
                newnames(i) = names(i)
            End If
        Next
    End Sub

    'replace ###########################################
    'lv
    Sub lvreplace()
        For Each strtam In names
            newnames.Add(replace(strtam, TBreplace.Text, TBwith.Text))
        Next
        If CbBarea.SelectedIndex < 2 Then
            checkvalidname()
        End If
    End Sub
    'ham xu ly replace
    Function replace(ByVal s As String, ByVal s1 As String, ByVal s2 As String) As String
        If s1 = "" Then
            Return s
        End If
        ' String.Replace throws on an empty search string, hence the early return above.
        Return s.Replace(s1, s2)
    End Function
    Private Sub TBreplace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBreplace.TextChanged
        Dim strtam As String = TBreplace.Text
        For Each c As Char In invalidchars
            strtam = strtam.Replace(c, "")
        Next
        TBreplace.Text = strtam
        newnames.Clear()
        lvreplace()
        loadlvsub()
    End Sub
    'ham validate
    Private Sub TB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBtext.KeyPress, TBreplace.KeyPress, TBwith.KeyPress, TBmarksymbols.KeyPress, TBaddstt.KeyPress
        ' Backspace must pass. Pasted characters never reach KeyPress and are
        ' stripped in the TextChanged handlers.
        If e.KeyChar <> ControlChars.Back Then 'chap nhan nut back space
            If containinvalidchar(e.KeyChar) Then
                e.KeyChar = ""
            End If
        End If
    End Sub
    'ham kiem tra ky tu co nam trong invalid char ko
    Function containinvalidchar(ByVal c As Char) As Boolean
        Dim kq As Boolean
        For Each c2 As Char In invalidchars
            If c2 = c Then
                kq = True
                Exit For
            End If
        Next
        Return kq
    End Function
    Private Sub TBwith_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBwith.TextChanged
        Dim strtam As String = TBwith.Text
        For Each c As Char In invalidchars
            strtam = strtam.Replace(c, "")
        Next
        TBwith.Text = strtam
        ' With an empty search text the names don't change, so there is nothing to reload.
        If TBreplace.Text <> "" Then    'tranh truong hop ky tu vua moi khoi dong
            newnames.Clear()    'load lai note names vi newname thay doi
            lvreplace()
            loadlvsub() 'load lai listview sub
        End If
    End Sub

    'lower ###########################################
    'lv
    Sub lvlower()
        For Each strtam In names
            newnames.Add(strtam.ToLower)
        Next
    End Sub
    Sub lvupper()
        For Each strtam In names
            newnames.Add(strtam.ToUpper)
        Next
    End Sub
    Sub lvfirstupper()
        For Each strtam In names
            ' Example: "hELLO" gives "Hello". Mid leaves an empty part, e.g. of ".bashrc", empty.
            newnames.Add(Mid(strtam, 1, 1).ToUpper & Mid(strtam, 2).ToLower)
        Next
    End Sub

    'first of word upper ###########################################
    'lv
    Sub lvfirstofwordupper()
        For Each strtam In names
            newnames.Add(firstofwordupper(strtam))
        Next
    End Sub
    'ham xu ly doi ky tu dau cua tu thanh hoa
    Function firstofwordupper(ByVal s As String) As String
        Dim c() As Char = s.ToCharArray
        ' The first character is always raised, whichever mode is chosen, if there is one.
        If c.Length > 0 Then c(0) = c(0).ToString.ToUpper
        Dim i, j, k, m As Integer
        Dim astrtam As String
        If RBspace.Checked Then
            For i = 0 To c.Length - 2
                If c(i) = " " Then
                    c(i + 1) = c(i + 1).ToString.ToUpper
                End If
            Next
        End If
        If RBothersymbols.Checked Then
            For j = 0 To c.Length - 2
                ' Anything outside A–Z, digits included, starts a new word. Example: "a1b" gives
                ' "A1B".
                If c(j).ToString.ToUpper < "A" Or c(j).ToString.ToUpper > "Z" Then
                    c(j + 1) = c(j + 1).ToString.ToUpper
                End If
            Next
        End If
        If RBmarksymbols.Checked Then
            strtam = TBmarksymbols.Text
            'trim them 1 space o beginning va ending
            strtam = Trim(strtam)

            'lai thay 2 space lien tiep nhau = 1 space
            k = 1
            Do Until k + 2 >= strtam.Length
                If strtam(k) = " " And strtam(k + 1) = " " Then
                    strtam = strtam.Remove(k, 1)
                Else
                    k = k + 1
                End If
            Loop
            TBmarksymbols.Text = strtam

            'tach mang
            mark = TBmarksymbols.Text.Split(" ")

            'xu ly ky tu space
            For Each strtam In mark
                strtam = strtam.Replace(" ", "")
            Next

            'bat dau tinh
            If TBmarksymbols.Text <> "" Then
                astrtam = s
                For Each strtam In mark
                    k = 0
                    Do
                        ' The empty-text guard above matters here: IndexOf with an empty string
                        ' matches at k every time, and k would never move on.
                        m = astrtam.IndexOf(strtam, k)
                        If m > -1 Then
                            If m + strtam.Length < c.Length Then
                                c(m + strtam.Length) = c(m + strtam.Length).ToString.ToUpper
                                ' Rebuilding astrtam from c lets later marks see letters already
                                ' upper-cased.
                                astrtam = New String(c)
                            End If
                            ' Searching resumes after the mark. The letter right after it is
                            ' raised only if it lies inside the name. Example: marks "_ -" on
                            ' "my_file-a" give "My_File-A".
                            k = m + strtam.Length
                        End If
                    Loop Until m = -1
                Next
            End If
        End If
        Return New String(c)
    End Function
    'cac ham check event checked cua 3 radio button
    Private Sub RBspace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBspace.Click, RBothersymbols.Click, RBmarksymbols.Click
        newnames.Clear()
        lvfirstofwordupper()
        loadlvsub()
    End Sub
    Private Sub TBmarksymbols_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBmarksymbols.TextChanged
        Dim strtam As String = TBmarksymbols.Text
        For Each c As Char In invalidchars
            strtam = strtam.Replace(c, "")
        Next
        TBmarksymbols.Text = strtam
        ' While the text ends in a space the user is still typing a separator. Recomputing now
        ' would let firstofwordupper trim that space out of the box.
        If (TBmarksymbols.Text.EndsWith(" ")) = False And RBmarksymbols.Checked Then
            newnames.Clear()
            lvfirstofwordupper()
            loadlvsub()
        End If
    End Sub

    'reverse case  ###########################################
    Sub lvreversecase()
        For Each strtam In names
            newnames.Add(reversecase(strtam))
        Next
    End Sub
    'ham reverse case
    Function reversecase(ByVal s As String) As String
        Dim c() As Char = s.ToCharArray
        For i As Integer = 0 To c.Length - 1
            ' Only ASCII letters swap case; others stay. Example: "aB1é" gives "Ab1é".
            If c(i) >= "a" And c(i) <= "z" Then
                c(i) = c(i).ToString.ToUpper
            ElseIf c(i) >= "A" And c(i) <= "Z" Then
                c(i) = c(i).ToString.ToLower
            End If
        Next
        Return New String(c)
    End Function

    'reverse word  ###########################################
    Sub lvreverseword()
        For Each strtam In names
            ' The whole chosen part is reversed. In the whole-name area "ab.txt" becomes "txt.ba".
            newnames.Add(StrReverse(strtam))
        Next
    End Sub

    'new stuff
    Function getvalue(ByVal key As String, ByVal name As String, ByVal defaultvalue As Object) As Object
        Dim i As Object = Registry.GetValue(key, name, defaultvalue)
        ' Registry.GetValue returns Nothing when the key itself is absent; the default is used
        ' then as well.
        If i IsNot Nothing Then
            Return i
        Else
            Return defaultvalue
        End If
    End Function

    'list mang so ##########################################################################################
    Sub lv123list()
        Dim i, j As Integer
        i = NUDbwn.Value
        j = NUDpad.Value
        For k As Integer = 0 To LV.Items.Count - 1
            ' Numbers follow list order and replace the whole chosen part. PadLeft only widens.
            ' Example: start 1, pad 3 gives "001", "002"; 1000 stays "1000".
            newnames.Add((k + i).ToString.PadLeft(j, "0"))
        Next
    End Sub

    Private Sub NUDbwn_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDbwn.ValueChanged
        newnames.Clear()    'load lai note names vi newname thay doi
        Select Case CbBaction.SelectedIndex
            Case 23
                lv123list()
            Case 25
                addstt123()
        End Select
        loadlvsub() 'load lai listview sub
    End Sub
    Private Sub NUDpad_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDpad.ValueChanged
        newnames.Clear()    'load lai note names vi newname thay doi
        Select Case CbBaction.SelectedIndex
            Case 22
                lvabclist()
            Case 23
                lv123list()
            Case 24
                addsttabc()
            Case 25
                addstt123()
        End Select
        loadlvsub() 'load lai listview sub
    End Sub
    'list mang chu cai ##########################################################################################
    'lv
    Sub lvabclist()
        Dim i As Integer = doiabc_123(TBbwc.Text)
        Dim j As Integer = NUDpad.Value
        Dim c As Char
        If CBuppercase.Checked Then
            c = "A"
        Else
            c = "a"
        End If
        For k As Integer = 0 To LV.Items.Count - 1
            ' Padding with "a" or "A" pads with the zero digit, so the width grows without
            ' changing the value. Example: start "b", pad 3, three items give "aab", "aac", "aad".
            newnames.Add(doi123_abc(k + i).PadLeft(j, c))
        Next
    End Sub
    'doi 123 thanh abc
    Function doi123_abc(ByVal n As Integer) As String
        ' strtam is the class field subdoiabc prepends to, so it must be cleared first. This call
        ' overwrites it, so it must not run inside a loop whose variable is strtam.
        strtam = ""
        subdoiabc(n)
        If CBuppercase.Checked Then
            Return strtam.ToUpper
        Else
            Return strtam
        End If
    End Function
    'doi abc thanh 123
    Function doiabc_123(ByVal s As String) As Integer
        Dim length, j, ascii As Integer
        length = s.Length
        If CBuppercase.Checked Then
            ascii = Asc("A")
        Else
            ascii = Asc("a")
        End If
        For i As Integer = 0 To length - 1
            ' Reads the start letters as a base-26 number with a=0 (A=0 in upper case). Example:
            ' "b" is 1, "ba" is 1*26+0 = 26, "bb" is 27. Leading a's add nothing, so "ab" gives 1,
            ' like a leading zero.
            j = j + (Asc(s(i)) - ascii) * (26 ^ (length - 1 - i))
        Next
        Return j
    End Function
    'ham con
    Private Sub subdoiabc(ByVal n As Integer)
        ' Builds base-26 digits by prepending, lowest digit first, always in lower case;
        ' doi123_abc upper-cases when needed. Example: 27 gives "b", then 27\26 = 1 gives "b"
        ' again, so "bb".
        inttam = n Mod 26
        strtam = Chr(inttam + 97) & strtam
        If n > 25 Then
            subdoiabc(n \ 26)
        End If
    End Sub
    'chap nhan nhung ky tu abc
    Private Sub TBbwc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBbwc.KeyPress
        Dim kq1, kq2 As Char
        If CBuppercase.Checked Then
            kq1 = "A"
            kq2 = "Z"
        Else
            kq1 = "a"
            kq2 = "z"
        End If
        If e.KeyChar <> ControlChars.Back Then
            If e.KeyChar < kq1 Or e.KeyChar > kq2 Then
                e.KeyChar = ""
            End If
        End If
    End Sub
    'chi chap nhan nhung ky tu abc
    Private Sub TBbwc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBbwc.TextChanged
        Dim c As Char
        Dim strtam As String = TBbwc.Text
        Dim kq1, kq2 As Char
        If CBuppercase.Checked Then
            kq1 = "A"
            kq2 = "Z"
        Else
            kq1 = "a"
            kq2 = "z"
        End If
        ' Only letters of the current case survive, so doiabc_123 always sees digits 0 to 25.
        For Each c In strtam
            If c < kq1 Or c > kq2 Then
                strtam = strtam.Replace(c, "")
            End If
        Next
        ' An empty box falls back to the first letter, which stands for 0.
        If strtam = "" Then
            strtam = kq1
        End If
        TBbwc.Text = strtam
        newnames.Clear()
        Select Case CbBaction.SelectedIndex
            Case 22
                lvabclist()
            Case 24
                addsttabc()
        End Select
        loadlvsub() 'load lai listview sub
    End Sub

    Private Sub Buth1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buth1.Click
        MessageBox.Show("a<=>0 , b<=>1 , ... , z<=>25")
    End Sub
    'doi cai text chu thuong chu hoa
    Private Sub CBuppercase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBuppercase.CheckedChanged
        ' Keeps the start letters in the case doiabc_123 reads them with.
        If CBuppercase.Checked Then
            TBbwc.Text = TBbwc.Text.ToUpper
        Else
            TBbwc.Text = TBbwc.Text.ToLower
        End If
    End Sub

    'add stt 123 chu a   ##########################################################################################
    Sub addstt123()
        Dim i, j As Integer
        i = NUDbwn.Value
        j = NUDpad.Value
        For k As Integer = 0 To LV.Items.Count - 1
            ' Every "#" in the template becomes the padded number, and the current name is
            ' appended. Example: template "img_#_", start 1, pad 2, name "cat" gives "img_01_cat".
            ' A template without "#" is a plain prefix.
            newnames.Add(TBaddstt.Text.Replace("#", (k + i).ToString.PadLeft(j, "0")) & names(k))
        Next
    End Sub
    Private Sub TBaddstt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBaddstt.TextChanged
        Dim strtam As String = TBaddstt.Text
        For Each c As Char In invalidchars
            strtam = strtam.Replace(c, "")
        Next
        TBaddstt.Text = strtam
        'tai lai list view sub
        newnames.Clear()
        Select Case CbBaction.SelectedIndex
            Case 24
                addsttabc()
            Case 25
                addstt123()
        End Select
        loadlvsub()
    End Sub
    Sub addsttabc()
        Dim i As Integer = doiabc_123(TBbwc.Text)
        Dim j As Integer = NUDpad.Value
        Dim c As Char
        If CBuppercase.Checked Then
            c = "A"
        Else
            c = "a"
        End If
        For k As Integer = 0 To LV.Items.Count - 1
            ' Same template rule as addstt123, with the letter sequence in place of digits.
            newnames.Add(TBaddstt.Text.Replace("#", doi123_abc(k + i).PadLeft(j, c)) & names(k))
        Next
    End Sub

    Sub SetProcessWorkingSetSize()
        Try
            ' Clear the working set immediately
            Dim proc As Process = Process.GetCurrentProcess()
            ' Passing -1 for both sizes asks Windows to trim the working set of the process. The
            ' three-argument call resolves to the kernel32 declaration, not to this Sub.
            SetProcessWorkingSetSize(proc.Handle, -1, -1)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
