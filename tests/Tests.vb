' The jobs of BIBLIA, run through its forms as the program joins them. Prints "N passed, N failed".

Module Tests
    ''' <summary>
    ''' These totals add up across all Run calls. Main prints them and sets the exit code from
    ''' Failed.
    ''' </summary>
    Private Passed, Failed As Integer

    ''' <summary>
    ''' Any argument makes the process run only the Exit check. ExitEndsProgram relies on this when
    ''' it starts this assembly with "exit". With no arguments every test runs in order, and the
    ''' exit code is 0 only when none failed.
    ''' </summary>
    Function Main(ByVal args() As String) As Integer
        If args.Length > 0 Then Return ExitFromMenu()
        Run("start: main window and database beside the program", AddressOf StartOpensMainWindow)
        Run("readers: six slots, a seventh refused, a freed slot reused", AddressOf ReadersTakeSlots)
        Run("reader tree and default formatting", AddressOf ReaderTreeAndFormatting)
        Run("reader settings: a window's own value wins, a malformed value keeps the designer's", AddressOf WindowSettingRules)
        Run("chapter text, book and testament selection", AddressOf ChapterText)
        Run("verse decoding: verses above 12 and chapters above 11 decode", AddressOf DecodingAboveLimits)
        Run("next and previous across books and testaments", AddressOf NextAndPrevious)
        Run("settings dialog shows this window's settings, typed", AddressOf SettingsDialog)
        Run("saving settings for one window only", AddressOf SaveSettings)
        Run("window layout and window list", AddressOf WindowLayout)
        Run("About dialog", AddressOf AboutDialog)
        Run("Exit ends the program", AddressOf ExitEndsProgram)
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        Return If(Failed = 0, 0, 1)
    End Function

    ''' <summary>
    ''' Catching each test's exception lets the later tests still run. The Finally block closes
    ''' every open form and deletes every per-window setting and every setting above ID 6, so each
    ''' test starts from the six base settings.
    ''' </summary>
    Sub Run(ByVal name As String, ByVal test As Action)
        Try
            test()
            Passed += 1
            Console.WriteLine("ok   " & name)
        Catch ex As Exception
            Failed += 1
            Console.WriteLine("FAIL " & name & ": " & ex.ToString())
        Finally
            ' The list is copied first because closing a form removes it from
            ' Application.OpenForms while the loop is still walking it.
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                f.Close()
            Next
            ExecutSir("DELETE FROM tblAlteSetariCarte")
            ExecutSir("DELETE FROM tblAlteSetari WHERE ID_Setare > 6")
        End Try
    End Sub

    ' Settings of the dialog's other types, an empty currency after an integer, and a type it does not know.
    Sub AddSettingsOfEveryType()
        ' IDs 7 to 12 are the rows that Run deletes after each test.
        ExecutSir("INSERT INTO tblAlteSetari VALUES (7, 'Titlu', 'Biblia', 'Carte', 'String', 'Alte', ''), (8, 'Numerotare', 'True', 'Carte', 'Boolean', 'Alte', ''), " &
                  "(9, 'Spatii', '8', 'Carte', 'Integer', 'Alte', ''), (10, 'Pret', '', 'Carte', 'Curency', 'Alte', ''), (11, 'Nota', 'x', 'Carte', 'Memo', 'Alte', ''), (12, 'Data', '2008-01-01', 'Carte', 'Date', 'Alte', '')")
    End Sub

    ''' <summary>
    ''' The thrown message is what Run prints after FAIL.
    ''' </summary>
    Sub Check(ByVal condition As Boolean, ByVal what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    Function StartMain() As frmStartUp
        Dim main As New frmStartUp
        main.Show()
        ' DoEvents lets pending window messages be handled before a test inspects the form.
        Application.DoEvents()
        Return main
    End Function

    Function OpenReader(ByVal main As frmStartUp) As frmBiblia
        main.BibliaToolStripMenuItem2.PerformClick()
        Application.DoEvents()
        ' This assumes the click made the new reader the active MDI child.
        Return CType(main.ActiveMdiChild, frmBiblia)
    End Function

    ''' <summary>
    ''' Searches every node depth-first by FullPath, whose parts are joined by the tree's
    ''' PathSeparator, a backslash by default. Throws when no node matches.
    ''' </summary>
    Function Node(ByVal reader As frmBiblia, ByVal path As String) As TreeNode
        For Each n As TreeNode In All(reader.TreeView1.Nodes)
            If n.FullPath = path Then Return n
        Next
        Throw New Exception("no node " & path)
    End Function

    Function All(ByVal nodes As TreeNodeCollection) As List(Of TreeNode)
        ' Inside this function, All on its own is the result list, and All(n.Nodes) with an
        ' argument is a recursive call. Together they give pre-order: each node, then all of its
        ' descendants, in display order.
        All = New List(Of TreeNode)
        For Each n As TreeNode In nodes
            All.Add(n)
            All.AddRange(All(n.Nodes))
        Next
    End Function

    ' Runs open, which shows a modal dialog, and inside on that dialog once it is shown; the dialog
    ' is closed afterwards if inside left it open.
    Sub WithDialog(ByVal open As Action, ByVal inside As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim seen As Boolean = False
        ' A Windows Forms timer ticks on the UI thread, so it still runs inside the modal dialog's
        ' message loop while open() is blocked in ShowDialog.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Until a form shown modally exists, the tick returns and the
                                   ' timer polls again 100 ms later.
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   ' The timer is stopped before inside runs, so inside runs only
                                   ' once even if it takes longer than one interval.
                                   timer.Stop()
                                   seen = True
                                   Try
                                       inside(dialog)
                                   Catch ex As Exception
                                       ' The exception is kept rather than thrown, because
                                       ' throwing from a Tick handler would escape into the
                                       ' dialog's message loop. It is rethrown once open returns.
                                       failure = ex
                                   End Try
                                   ' Closing the dialog ends ShowDialog so that open() can return.
                                   ' A dialog that inside already closed is left alone.
                                   If dialog.Visible Then dialog.Close()
                               End Sub
        timer.Start()
        open()
        ' The timer is stopped again for the case where no dialog ever appeared, so it cannot tick
        ' during a later test.
        timer.Stop()
        Check(seen, "no modal dialog was shown")
        If failure IsNot Nothing Then Throw New Exception("in the dialog", failure)
    End Sub

    Sub StartOpensMainWindow()
        Dim main As frmStartUp = StartMain()
        Check(main.Text = "X.Y. BIBLIA (2008)" AndAlso main.IsMdiContainer, "main window")
        Check(String.Join(",", main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text)) = "&Bilbia,&Ferestre,&Suport", "menus")
        ' The message is the connection string itself, so a failure shows the path SetConnection
        ' actually built.
        Check(strConnection.EndsWith("Data Source=" & IO.Path.Combine(Application.StartupPath, "Biblia.mdb")), strConnection)
        ' Reading a known row shows that the file at that path opens and holds the testaments.
        Check(DLookUp("Denumire_T", "tblTestamente", "ID_Testament=2").ToString = "Noul Testament", "database beside the program")
    End Sub

    Sub ReadersTakeSlots()
        Dim main As frmStartUp = StartMain()
        ' The menu item and the toolbar button each open one reader. With the four readers from
        ' the loop below, that makes 2 + 4 = 6.
        main.BibliaToolStripMenuItem2.PerformClick()
        main.ToolStripButton1.PerformClick()
        For i As Integer = 3 To 6
            OpenReader(main)
        Next
        Check(main.MdiChildren.Length = 6 AndAlso main.NrFormeDeschise = 6, "six readers")
        For i As Integer = 0 To 5
            ' Readers must fill slots 0 to 5 in order. Slot i is marked taken, its reader's
            ' numarForma is i, and its MDI parent is the main window.
            Check(FormaDeschisa(i) AndAlso FormeBiblia(i).numarForma = i AndAlso FormeBiblia(i).MdiParent Is main, "slot " & i)
        Next
        ' With every slot taken, a seventh request must show a modal box titled Biblia instead of
        ' a new reader.
        WithDialog(Sub() main.ToolStripButton1.PerformClick(),
                   Sub(box) Check(box.Text = "Biblia" AndAlso Not TypeOf box Is frmBiblia, "the refusal"))
        Check(main.MdiChildren.Length = 6, "a seventh reader opened")
        ' Closing the reader in slot 2 must clear that slot and drop the count to 5. The next
        ' reader must then take slot 2, the only free one, rather than a new slot.
        FormeBiblia(2).Close()
        Application.DoEvents()
        Check(Not FormaDeschisa(2) AndAlso main.NrFormeDeschise = 5, "closing frees the slot")
        Dim again As frmBiblia = OpenReader(main)
        Check(again.numarForma = 2 AndAlso FormeBiblia(2) Is again AndAlso main.NrFormeDeschise = 6, "freed slot reused")
    End Sub

    Sub ReaderTreeAndFormatting()
        Dim reader As frmBiblia = OpenReader(StartMain())
        ' Keeps testaments and books (levels 0 and 1) and, among chapters, only each book's last
        ' one. The joined text therefore shows each book's chapter count: Geneza 12, Exodul 2,
        ' Matei 2, Marcu 1.
        Dim tree As String = String.Join("|", All(reader.TreeView1.Nodes).Where(Function(n) n.Level < 2 OrElse n.NextNode Is Nothing).Select(Function(n) n.Text))
        Check(tree = "Vechiul Testament|Geneza|Capitolul 12|Exodul|Capitolul 2|Noul Testament|Matei|Capitolul 2|Marcu|Capitolul 1", tree)
        Check(Node(reader, "Vechiul Testament\Geneza").Nodes(0).Text = "Capitolul 1", "chapters from 1")
        ' These are the colours and fonts a reader shows when no setting has been saved for its
        ' window.
        Check(reader.RichTextBox1.ForeColor.ToArgb = Color.FromArgb(0, 0, 128).ToArgb AndAlso reader.RichTextBox1.BackColor.ToArgb = Color.FromArgb(255, 255, 240).ToArgb, "text colours")
        Check(reader.TreeView1.ForeColor.ToArgb = Color.FromArgb(0, 64, 0).ToArgb AndAlso reader.TreeView1.BackColor.ToArgb = Color.FromArgb(240, 248, 255).ToArgb, "tree colours")
        Check(reader.RichTextBox1.Font.SizeInPoints = 10 AndAlso Not reader.RichTextBox1.Font.Bold, "text font")
        Check(reader.TreeView1.Font.SizeInPoints = 9 AndAlso reader.TreeView1.Font.Bold, "tree font")
    End Sub

    Sub WindowSettingRules()
        ' This reader is created but never shown, so it keeps the designer's values, which serve
        ' below as the expected fallback.
        Dim designer As New frmBiblia
        ' These rows are saved for slot 0 alone, the second column: a well-formed red for setting
        ' 1, a colour with only two parts for setting 3, and a font value the reader must reject.
        ExecutSir("INSERT INTO tblAlteSetariCarte VALUES (1, 0, '255;0;0'), (3, 0, '1;2'), (5, 0, 'Verdana;12')")
        Dim main As frmStartUp = StartMain()
        Dim own As frmBiblia = OpenReader(main)
        Dim other As frmBiblia = OpenReader(main)
        ' The first reader takes slot 0 and gets red. The second takes slot 1, which has no saved
        ' row, and keeps the default (0, 0, 128).
        Check(own.RichTextBox1.ForeColor.ToArgb = Color.Red.ToArgb AndAlso other.RichTextBox1.ForeColor.ToArgb = Color.FromArgb(0, 0, 128).ToArgb, "the window's own colour")
        ' A malformed value must leave the designer's value in place.
        Check(own.RichTextBox1.BackColor = designer.RichTextBox1.BackColor, "malformed colour")
        Check(own.RichTextBox1.Font.Equals(designer.RichTextBox1.Font), "malformed font")
    End Sub

    Function Verses(ByVal ParamArray lines() As String) As String
        ' Each verse line is indented by eight spaces and ends with CR LF, in the order given.
        Return String.Join("", lines.Select(Function(l) "        " & l & vbCrLf))
    End Function

    Sub ChapterText()
        Dim reader As frmBiblia = OpenReader(StartMain())
        ' Setting SelectedNode in code fires the tree's selection events, so the reader loads the
        ' text without a click.
        reader.TreeView1.SelectedNode = Node(reader, "Vechiul Testament\Geneza\Capitolul 2")
        Check(reader.RichTextBox1.Text = Verses("1. Aşa, cu mâna Domnului.", "2. Dumnezeu a binecuvântat ziua aceea."), reader.RichTextBox1.Text)
        Check(reader.TSLCapitol.Text = "Geneza cap. 2", reader.TSLCapitol.Text)
        ' Selecting a book shows its first chapter and labels it "cap. 1".
        reader.TreeView1.SelectedNode = Node(reader, "Vechiul Testament\Geneza")
        Check(reader.RichTextBox1.Text = Verses("1. Iată, Dumnezeu a făcut lumina.", "2. Pământul nu avea viaţă.", "3. Şi s-a făcut zi şi seară."), reader.RichTextBox1.Text)
        Check(reader.TSLCapitol.Text = "Geneza cap. 1", "book label")
        reader.TreeView1.SelectedNode = Node(reader, "Noul Testament")
        ' Selecting a testament must leave the text and the label exactly as they were.
        Check(reader.RichTextBox1.Text.Contains("Pământul nu avea viaţă.") AndAlso reader.TSLCapitol.Text = "Geneza cap. 1", "a testament changed the text")
        reader.TreeView1.SelectedNode = Node(reader, "Vechiul Testament\Geneza\Capitolul 3")
        ' Chapters 3 and 10 must each show only their own single verse, with none of chapter 1's.
        Check(reader.RichTextBox1.Text = Verses("1. În Eden, Adam şi Eva."), reader.RichTextBox1.Text)
        reader.TreeView1.SelectedNode = Node(reader, "Vechiul Testament\Geneza\Capitolul 10")
        Check(reader.RichTextBox1.Text = Verses("1. Ţara fiilor lui Noe."), reader.RichTextBox1.Text)
    End Sub

    Sub DecodingAboveLimits()
        Dim reader As frmBiblia = OpenReader(StartMain())
        ' Chapter 12 is above the chapter limit of 11 named in this test's title, and both of its
        ' verses must appear.
        reader.TreeView1.SelectedNode = Node(reader, "Vechiul Testament\Geneza\Capitolul 12")
        Check(reader.RichTextBox1.Text = Verses("1. Ieşi din ţinutul tău!", "2. Te voi face mare."), reader.RichTextBox1.Text)
        reader.TreeView1.SelectedNode = Node(reader, "Noul Testament\Matei\Capitolul 1")
        ' Verse 13, above the limit of 12, must appear after verses 1 and 2 with its own number.
        Check(reader.RichTextBox1.Text = Verses("1. Neamul lui Emanuel.", "2. Iuda şi fiii lui.", "13. Eliachim a venit la viaţă."), reader.RichTextBox1.Text)
    End Sub

    Sub NextAndPrevious()
        Dim reader As frmBiblia = OpenReader(StartMain())
        Dim tree As TreeView = reader.TreeView1
        tree.SelectedNode = Node(reader, "Vechiul Testament")
        ' On the very first node, Previous is disabled and Next is enabled. A Previous click there
        ' must not move the selection.
        Check(Not reader.TSBPrevious.Enabled AndAlso reader.TSBNext.Enabled, "buttons on the first node")
        reader.TSBPrevious.PerformClick()
        Check(tree.SelectedNode.FullPath = "Vechiul Testament", "previous on the first node moved")
        tree.SelectedNode = Node(reader, "Vechiul Testament\Geneza\Capitolul 12")
        ' Next from a book's last chapter selects the next book's node, and that book's chapter 1
        ' is shown.
        reader.TSBNext.PerformClick()
        Check(tree.SelectedNode.FullPath = "Vechiul Testament\Exodul" AndAlso reader.TSLCapitol.Text = "Exodul cap. 1", "next into the next book")
        ' Previous from a book's node goes back to the last chapter of the book before it.
        reader.TSBPrevious.PerformClick()
        Check(tree.SelectedNode.FullPath = "Vechiul Testament\Geneza\Capitolul 12", "previous back into the book")
        tree.SelectedNode = Node(reader, "Vechiul Testament\Exodul\Capitolul 2")
        ' Two Next clicks from the last chapter of the last Old Testament book must end on Matei,
        ' the first book of the next testament.
        reader.TSBNext.PerformClick()
        reader.TSBNext.PerformClick()
        Check(tree.SelectedNode.FullPath = "Noul Testament\Matei", "next into the next testament")
        ' The tree is collapsed, so Previous must still reach a chapter that is hidden inside a
        ' collapsed book.
        tree.CollapseAll()
        tree.SelectedNode = Node(reader, "Noul Testament")
        reader.TSBPrevious.PerformClick()
        Check(tree.SelectedNode.FullPath = "Vechiul Testament\Exodul\Capitolul 2", "previous back into the testament")
        tree.CollapseAll()
        tree.SelectedNode = Node(reader, "Noul Testament\Marcu")
        reader.TSBPrevious.PerformClick()
        Check(tree.SelectedNode.FullPath = "Noul Testament\Matei\Capitolul 2", "previous into a collapsed book")
        tree.SelectedNode = Node(reader, "Noul Testament\Marcu\Capitolul 1")
        ' Marcu's chapter 1 is the last node in the tree, so Next is disabled there and Previous
        ' is enabled.
        Check(Not reader.TSBNext.Enabled AndAlso reader.TSBPrevious.Enabled, "buttons on the last chapter")
    End Sub

    Function Settings(ByVal dialog As Form) As PropertyDescriptorCollection
        ' When the selected object implements ICustomTypeDescriptor, as the property table does,
        ' TypeDescriptor returns the descriptors that object builds, one per setting row.
        Return TypeDescriptor.GetProperties(CType(dialog, frmSetariCarte).PropertyGrid1.SelectedObject)
    End Function

    Function Setting(ByVal dialog As Form, ByVal name As String) As Object
        ' Reads a row's current value through its descriptor, the same way the grid reads it.
        Return Settings(dialog)(name).GetValue(CType(dialog, frmSetariCarte).PropertyGrid1.SelectedObject)
    End Function

    Sub SettingsDialog()
        AddSettingsOfEveryType()
        ' Every row here is for slot 1 except setting 1, which is for slot 0. The dialog is opened
        ' from the second reader, in slot 1, so it must show slot 1's values and ignore slot 0's.
        ExecutSir("INSERT INTO tblAlteSetariCarte VALUES (2, 1, '255;0;0'), (1, 0, '255;0;0'), (7, 1, 'Geneza'), (8, 1, '0'), (9, 1, '4')")
        Dim main As frmStartUp = StartMain()
        OpenReader(main)
        Dim reader As frmBiblia = OpenReader(main)
        WithDialog(Sub() reader.FontToolStripMenuItem.PerformClick(),
                   Sub(dialog)
                       Dim grid As PropertyDescriptorCollection = Settings(dialog)
                       ' The six base settings plus the six added by AddSettingsOfEveryType make
                       ' 12 rows.
                       Check(grid.Count = 12, "rows: " & grid.Count)
                       Dim colour As PropertyDescriptor = grid("CuloareArboreText")
                       Check(colour.PropertyType Is GetType(Color) AndAlso colour.Category = "Arbore" AndAlso colour.Description = "Culoarea textului din arbore", "colour row")
                       Check(TypeOf colour.GetEditor(GetType(Drawing.Design.UITypeEditor)) Is Drawing.Design.ColorEditor, "colour editor")
                       Check(CType(Setting(dialog, "CuloareArboreText"), Color).ToArgb = Color.Red.ToArgb, "the window's saved colour")
                       Check(CType(Setting(dialog, "CuloareCarteText"), Color).ToArgb = Color.FromArgb(0, 0, 128).ToArgb, "the default colour")
                       Dim font As PropertyDescriptor = grid("FontArbore")
                       Check(font.PropertyType Is GetType(Font) AndAlso TypeOf font.GetEditor(GetType(Drawing.Design.UITypeEditor)) Is Drawing.Design.FontEditor, "font row")
                       ' Setting returns Object, so Bold and SizeInPoints here are late-bound
                       ' calls, which VB allows only with Option Strict Off.
                       Check(Setting(dialog, "FontArbore").Bold AndAlso Setting(dialog, "FontArbore").SizeInPoints = 9, "the default font")
                       ' The strings "Geneza", "0" and "4", saved for a String, a Boolean and an
                       ' Integer row, must come back as those types' values.
                       Check(Setting(dialog, "Titlu") = "Geneza" AndAlso Setting(dialog, "Numerotare") = False AndAlso Setting(dialog, "Spatii") = 4, "the window's saved text, yes/no and number")
                       ' Pret has no saved value and an empty default, so it must read Nothing
                       ' rather than take Spatii's number. Nota's type Memo, unknown to the
                       ' dialog, must give a String row.
                       Check(Setting(dialog, "Pret") Is Nothing AndAlso grid("Nota").PropertyType Is GetType(String) AndAlso Setting(dialog, "Nota") = "x", "a row took the previous row's type or value")
                       ' Button2 is Renunta, which must close the dialog by itself.
                       CType(dialog, frmSetariCarte).Button2.PerformClick()
                       Check(Not dialog.Visible, "Renunta left the dialog open")
                   End Sub)
    End Sub

    Sub SaveSettings()
        AddSettingsOfEveryType()
        Dim main As frmStartUp = StartMain()
        Dim reader As frmBiblia = OpenReader(main)
        Dim other As frmBiblia = OpenReader(main)
        WithDialog(Sub() reader.FontToolStripMenuItem.PerformClick(),
                   Sub(dialog)
                       Dim grid As PropertyDescriptorCollection = Settings(dialog)
                       Dim bag As Object = CType(dialog, frmSetariCarte).PropertyGrid1.SelectedObject
                       ' Three values are changed for the first reader, which is in slot 0.
                       grid("CuloareCarteText").SetValue(bag, Color.FromArgb(200, 10, 20))
                       grid("FontCarte").SetValue(bag, New Font("Tahoma", 12, FontStyle.Italic))
                       grid("Data").SetValue(bag, New DateTime(2009, 3, 4))
                       ' Saving twice checks, through the row counts below, that a second save
                       ' adds no duplicate rows.
                       CType(dialog, frmSetariCarte).Button1.PerformClick()
                       CType(dialog, frmSetariCarte).Button1.PerformClick()
                   End Sub)
        ' There must be exactly one row per changed setting for slot 0 and none for other slots.
        ' So settings left at their values are not written, and the second reader's slot gets
        ' nothing.
        Check(DLookUp("COUNT(*)", "tblAlteSetariCarte", "NrForma=0").ToString = "3" AndAlso DLookUp("COUNT(*)", "tblAlteSetariCarte", "NrForma<>0").ToString = "0", "rows saved")
        ' Colours are stored as "R;G;B" text, and the query is looked up by setting name.
        Check(DLookUp("Valoare", "QAlteSetariCarte", "NrForma=0 AND NumeSetare='CuloareCarteText'").ToString = "200;10;20", "colour saved")
        Check(CDate(DLookUp("Valoare", "QAlteSetariCarte", "NrForma=0 AND NumeSetare='Data'")) = New DateTime(2009, 3, 4), "date saved")
        ' The saving reader must take on the new colour and font at once, while the other reader
        ' keeps the defaults.
        Check(reader.RichTextBox1.ForeColor.ToArgb = Color.FromArgb(200, 10, 20).ToArgb AndAlso reader.RichTextBox1.Font.Italic AndAlso reader.RichTextBox1.Font.SizeInPoints = 12, "reader not reformatted")
        Check(other.RichTextBox1.ForeColor.ToArgb = Color.FromArgb(0, 0, 128).ToArgb AndAlso Not other.RichTextBox1.Font.Italic, "the other reader changed")
        reader.Close()
        ' Closing the reader frees slot 0, so the next reader takes that slot and must load what
        ' was saved for it.
        Dim later As frmBiblia = OpenReader(main)
        Check(later.numarForma = 0 AndAlso later.RichTextBox1.ForeColor.ToArgb = Color.FromArgb(200, 10, 20).ToArgb AndAlso later.RichTextBox1.Font.Italic, "a later reader in the slot")
        WithDialog(Sub() later.FontToolStripMenuItem.PerformClick(),
                   Sub(dialog) Check(Setting(dialog, "FontCarte").Italic AndAlso Setting(dialog, "Data") = New DateTime(2009, 3, 4), "the dialog reopened"))
    End Sub

    Sub WindowLayout()
        Dim main As frmStartUp = StartMain()
        main.WindowState = FormWindowState.Normal
        Dim first As frmBiblia = OpenReader(main)
        Dim second As frmBiblia = OpenReader(main)
        ' Tiling vertically puts the two readers side by side (same Top, different Left), tiling
        ' horizontally does the reverse, and cascade offsets both.
        main.PeVerticalaToolStripMenuItem1.PerformClick()
        Check(first.Top = second.Top AndAlso first.Left <> second.Left, "side by side")
        main.PeOrizontalaToolStripMenuItem1.PerformClick()
        Check(first.Left = second.Left AndAlso first.Top <> second.Top, "one above the other")
        main.InCascadaToolStripMenuItem1.PerformClick()
        Check(first.Left <> second.Left AndAlso first.Top <> second.Top, "cascade")
        ' The list is read while the drop-down is shown. It must end, after the menu's own items,
        ' with one numbered "&n Biblia" entry per reader.
        main.FerestreToolStripMenuItem1.ShowDropDown()
        Application.DoEvents()
        Dim items As String = String.Join(",", main.FerestreToolStripMenuItem1.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        main.FerestreToolStripMenuItem1.HideDropDown()
        Check(items.EndsWith(",&1 Biblia,&2 Biblia"), items)
    End Sub

    Sub AboutDialog()
        Dim main As frmStartUp = StartMain()
        WithDialog(Sub() main.DespreToolStripMenuItem1.PerformClick(),
                   Sub(dialog)
                       Check(TypeOf dialog Is frmDespre, "not the About form")
                       ' Button1 is the About form's only button, and clicking it must close the
                       ' form.
                       CType(dialog, frmDespre).Button1.PerformClick()
                       Check(Not dialog.Visible, "the About form stayed open")
                   End Sub)
    End Sub

    ' In a process of its own: Exit ends it before the next line runs.
    Function ExitFromMenu() As Integer
        ' If Exit returns instead of ending the process, the line below prints and exit code 3
        ' reports the failure.
        StartMain().ExitToolStripMenuItem1.PerformClick()
        Console.WriteLine("still running")
        Return 3
    End Function

    Sub ExitEndsProgram()
        Dim child As New Process
        ' Starts the current executable with this assembly's path and "exit" as arguments. Under a
        ' runtime host such as mono, the path selects the assembly. Either way args is not empty,
        ' so the child's Main goes to ExitFromMenu.
        child.StartInfo = New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, """" & Reflection.Assembly.GetExecutingAssembly().Location & """ exit") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        child.Start()
        ' Output is read to the end before WaitForExit, so a full output pipe cannot block the
        ' child.
        Dim output As String = child.StandardOutput.ReadToEnd()
        child.WaitForExit()
        ' An exit code of 0 rules out the 3 that ExitFromMenu returns when Exit did not end the
        ' process.
        Check(child.ExitCode = 0 AndAlso Not output.Contains("still running"), "exit code " & child.ExitCode & ": " & output)
    End Sub
End Module
