''' <summary>
''' Shows one reader window that browses scripture text stored in a database. On load it applies
''' per-window colours and fonts and fills the tree with testaments, their books and the numbered
''' chapters of each book. Selecting a book or chapter node loads that chapter's verses into the
''' text box, decoding each verse. The Next and Previous toolbar buttons move the tree selection
''' through visible nodes, expanding parents as needed, so they reuse the same selection handler.
''' The form relies on numarForma and FSU being set by its opener before it is shown.
''' </summary>
Public Class frmBiblia
    ''' <summary>
    ''' Number of this window, used to pick its own settings rows (NrForma) and its slot in
    ''' FormaDeschisa.
    ''' </summary>
    Public numarForma As Integer
    ''' <summary>
    ''' Startup form that keeps a count of open reader windows; it must be assigned before the form
    ''' closes.
    ''' </summary>
    Public FSU As frmStartUp

    Private Sub frmBiblia_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FSU.NrFormeDeschise = FSU.NrFormeDeschise - 1

        ' Frees this window's slot so the same number is reported as not open.
        FormaDeschisa(numarForma) = False
    End Sub

    Private Sub frmBiblia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Settings are applied before the tree is filled, so the tree draws with its configured
        ' font and colours from the start.
        FormatezSetari()

        LoadTestamente(Me.TreeView1)
    End Sub

    ''' <summary>
    ''' Each setting is first read from the per-window query filtered by numarForma, and if that
    ''' returns an empty string the global value from tblAlteSetari is used instead. Colours are
    ''' stored as "R;G;B", for example "0;0;128" gives dark blue text. A value with any other part
    ''' count is ignored and the control keeps its current colour.
    ''' </summary>
    Sub FormatezSetari()
        Dim culoare As Object = modFunctiiAccess.DLookUp("Valoare", "QAlteSetariCarte", "NumeSetare='CuloareCarteText' AND NrForma=" & numarForma)
        If culoare.ToString = "" Then culoare = modFunctiiAccess.DLookUp("Valoare", "tblAlteSetari", "NumeSetare='CuloareCarteText'")
        If culoare.ToString.Split(";").Length = 3 Then
            Me.RichTextBox1.ForeColor = Color.FromArgb(culoare.ToString.Split(";")(0), _
                                                       culoare.ToString.Split(";")(1), _
                                                       culoare.ToString.Split(";")(2))
        End If

        culoare = modFunctiiAccess.DLookUp("Valoare", "QAlteSetariCarte", "NumeSetare='CuloareArboreText' AND NrForma=" & numarForma)
        If culoare.ToString = "" Then culoare = modFunctiiAccess.DLookUp("Valoare", "tblAlteSetari", "NumeSetare='CuloareArboreText'")
        If culoare.ToString.Split(";").Length = 3 Then
            Me.TreeView1.ForeColor = Color.FromArgb(culoare.ToString.Split(";")(0), _
                                                       culoare.ToString.Split(";")(1), _
                                                       culoare.ToString.Split(";")(2))
        End If

        culoare = modFunctiiAccess.DLookUp("Valoare", "QAlteSetariCarte", "NumeSetare='CuloareBCarte' AND NrForma=" & numarForma)
        If culoare.ToString = "" Then culoare = modFunctiiAccess.DLookUp("Valoare", "tblAlteSetari", "NumeSetare='CuloareBCarte'")
        If culoare.ToString.Split(";").Length = 3 Then
            Me.RichTextBox1.BackColor = Color.FromArgb(culoare.ToString.Split(";")(0), _
                                                       culoare.ToString.Split(";")(1), _
                                                       culoare.ToString.Split(";")(2))
        End If

        culoare = modFunctiiAccess.DLookUp("Valoare", "QAlteSetariCarte", "NumeSetare='CuloareBArbore' AND NrForma=" & numarForma)
        If culoare.ToString = "" Then culoare = modFunctiiAccess.DLookUp("Valoare", "tblAlteSetari", "NumeSetare='CuloareBArbore'")
        If culoare.ToString.Split(";").Length = 3 Then
            Me.TreeView1.BackColor = Color.FromArgb(culoare.ToString.Split(";")(0), _
                                                       culoare.ToString.Split(";")(1), _
                                                       culoare.ToString.Split(";")(2))
        End If


        ' Fonts are stored as six parts: name;size;bold;italic;strikeout;underline, where a flag
        ' of "1" turns that style on. For example "Arial;12;1;0;0;1" gives Arial 12 bold and
        ' underlined.
        culoare = modFunctiiAccess.DLookUp("Valoare", "QAlteSetariCarte", "NumeSetare='FontCarte' AND NrForma=" & numarForma)
        If culoare.ToString = "" Then culoare = modFunctiiAccess.DLookUp("Valoare", "tblAlteSetari", "NumeSetare='FontCarte'")

        If culoare.ToString.Split(";").Length = 6 Then
            Dim styleFont As FontStyle

            If culoare.Split(";")(2) = "1" Then styleFont = styleFont Or FontStyle.Bold
            If culoare.Split(";")(3) = "1" Then styleFont = styleFont Or FontStyle.Italic
            If culoare.Split(";")(4) = "1" Then styleFont = styleFont Or FontStyle.Strikeout
            If culoare.Split(";")(5) = "1" Then styleFont = styleFont Or FontStyle.Underline
            Me.RichTextBox1.Font = New Font(culoare.Split(";")(0).ToString, culoare.Split(";")(1), styleFont)
        End If

        culoare = modFunctiiAccess.DLookUp("Valoare", "QAlteSetariCarte", "NumeSetare='FontArbore' AND NrForma=" & numarForma)
        If culoare.ToString = "" Then culoare = modFunctiiAccess.DLookUp("Valoare", "tblAlteSetari", "NumeSetare='FontArbore'")
        If culoare.ToString.Split(";").Length = 6 Then
            Dim style As FontStyle
            If culoare.Split(";")(2) = "1" Then style = style Or FontStyle.Bold
            If culoare.Split(";")(3) = "1" Then style = style Or FontStyle.Italic
            If culoare.Split(";")(4) = "1" Then style = style Or FontStyle.Strikeout
            If culoare.Split(";")(5) = "1" Then style = style Or FontStyle.Underline
            Me.TreeView1.Font = New Font(culoare.Split(";")(0).ToString, culoare.Split(";")(1), style)
        End If
    End Sub

    ''' <summary>
    ''' Builds the whole tree at once: one node per testament, with its books and their chapters
    ''' loaded recursively by LoadCarti and LoadCapitole. Each level opens its own connection, so
    ''' the outer reader stays open while the inner queries run.
    ''' </summary>
    Sub LoadTestamente(ByVal tv As TreeView)
        tv.Nodes.Clear()
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim sSQLStatement As String = Nothing
        Dim nodesCount As Integer

        Dim tn As TreeNode

        conn = New OleDb.OleDbConnection(modFunctiiAccess.strConnection)
        conn.Open()
        sSQLStatement = "SELECT * FROM tblTestamente"
        cmd = New OleDb.OleDbCommand(sSQLStatement, conn)
        dr = cmd.ExecuteReader()
        While dr.Read
            tn = New TreeNode()
            tn.Text = dr("Denumire_T")
            tn.ImageIndex = 13
            tn.SelectedImageIndex = 13
            ' Nodes.Add returns the index of the new node, which is used to get the node that
            ' receives the books.
            nodesCount = tv.Nodes.Add(tn)
            LoadCarti(tv.Nodes(nodesCount), dr("ID_Testament"))
        End While
        cmd.Dispose()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Adds one node per book of the given testament. A book's display text (DenumireS) is later
    ''' used to find its ID_Carte, so the tree text and the database name must match.
    ''' </summary>
    Sub LoadCarti(ByVal tv As TreeNode, ByVal idt As Long)

        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader

        Dim sSQLStatement As String = Nothing

        Dim nodesCount As Integer

        Dim tn As TreeNode

        conn = New OleDb.OleDbConnection(modFunctiiAccess.strConnection)
        conn.Open()

        sSQLStatement = "SELECT * FROM tblCarti WHERE ID_Testament=" & idt
        cmd = New OleDb.OleDbCommand(sSQLStatement, conn)
        dr = cmd.ExecuteReader()

        While dr.Read
            tn = New TreeNode()
            tn.Text = dr("DenumireS")
            tn.ImageIndex = 9
            tn.SelectedImageIndex = 10
            nodesCount = tv.Nodes.Add(tn)
            LoadCapitole(tv.Nodes(nodesCount), dr("ID_Carte"))
        End While
        cmd.Dispose()
        conn.Close()
    End Sub
    ''' <summary>
    ''' QCapitole gives a chapter count per book, and one node is created per chapter, named
    ''' "Capitolul 1" up to "Capitolul N". A count of zero adds no nodes.
    ''' </summary>
    Sub LoadCapitole(ByVal tv As TreeNode, ByVal idc As Long)
        Dim i As Integer

        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader

        Dim sSQLStatement As String = Nothing

        Dim tn As TreeNode

        conn = New OleDb.OleDbConnection(modFunctiiAccess.strConnection)
        conn.Open()

        sSQLStatement = "SELECT * FROM QCapitole WHERE ID_Carte=" & idc
        cmd = New OleDb.OleDbCommand(sSQLStatement, conn)
        dr = cmd.ExecuteReader()
        While dr.Read
            For i = 1 To dr("Capitole")
                tn = New TreeNode()
                tn.ImageIndex = 7
                tn.SelectedImageIndex = 8
                tn.Text = "Capitolul " & i
                tv.Nodes.Add(tn)

            Next

        End While
        cmd.Dispose()
        conn.Close()
    End Sub

    ''' <summary>
    ''' The node's depth is read from FullPath. "Testament\Book\Capitolul 4" splits into three parts
    ''' and gives book "Book" and chapter "4", taken from the second word of the chapter text. A
    ''' book node has two parts and shows chapter 1. A testament node has one part and leaves the
    ''' text unchanged.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim carte, capitol As String
        With Me.TreeView1.SelectedNode
            Dim sTmp() As String = .FullPath.Split("\")
            If sTmp.Length = 3 Then
                carte = sTmp(1)
                capitol = sTmp(2).Split(" ")(1)
                PunTextRTF(carte, capitol)
                TSLCapitol.Text = carte & " cap. " & capitol
            End If
            If sTmp.Length = 2 Then
                carte = sTmp(1)
                capitol = 1
                PunTextRTF(carte, capitol)
                TSLCapitol.Text = carte & " cap. " & capitol
            End If
        End With

        If IsNothing(Me.TreeView1.SelectedNode.PrevVisibleNode) Then
            Me.TSBPrevious.Enabled = False
        Else
            Me.TSBPrevious.Enabled = True
        End If

        ' Next stays enabled on a collapsed node that has children, because TSBNext expands it
        ' before moving.
        If IsNothing(Me.TreeView1.SelectedNode.NextVisibleNode) And IsNothing(Me.TreeView1.SelectedNode.FirstNode) Then
            Me.TSBNext.Enabled = False
        Else
            Me.TSBNext.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Finds the book's ID by its display name, with single quotes doubled for the SQL literal,
    ''' then reads every verse row of that chapter. The text box is cleared first and each decoded
    ''' verse is appended in reader order.
    ''' </summary>
    Sub PunTextRTF(ByVal carte As String, ByVal capitol As String)
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader

        Dim sSQLStatement As String = Nothing
        conn = New OleDb.OleDbConnection(modFunctiiAccess.strConnection)
        conn.Open()
        sSQLStatement = "SELECT * FROM tblVersete WHERE ID_Carte=" & modFunctiiAccess.DLookUp("ID_Carte", "tblCarti", "DenumireS='" & carte.Replace("'", "''") & "'") & " AND Capitol=" & capitol
        cmd = New OleDb.OleDbCommand(sSQLStatement, conn)
        dr = cmd.ExecuteReader()
        Me.RichTextBox1.Text = ""

        While dr.Read

            Dim txt As String = Decriptez(dr("Continut1"), dr("Capitol"), dr("Numar_Verset"))
            txt = txt.Replace(vbLf, " ")

            ' Numbered markers in the stored text stand for Romanian letters with diacritics and
            ' are swapped back here.
            txt = txt.Replace("&1", "ş")
            txt = txt.Replace("&2", "Ş")

            txt = txt.Replace("&3", "ţ")
            txt = txt.Replace("&4", "Ţ")

            txt = txt.Replace("&5", "â")
            txt = txt.Replace("&6", "ă")
            txt = txt.Replace("&7", "î")
            txt = txt.Replace("&8", "Î")

            ' Each verse is written as eight spaces, its number, ". ", the text and a line break
            ' (CR LF), so each verse stands on its own line. Line feeds were already turned into spaces.
            Me.RichTextBox1.Text = Me.RichTextBox1.Text & "        " & dr("Numar_Verset") & ". " & txt & vbCrLf
        End While
        cmd.Dispose()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Shifts each character's code by an offset that depends on the verse and chapter numbers.
    ''' Verses above 12 count as 1, and chapters above 11 count as 0. For example, verse 5 of
    ''' chapter 3 gives a shift of minus 5, plus 3, minus 29, which is minus 31 overall. Any
    ''' character whose shifted code throws an exception is dropped from the result.
    ''' </summary>
    Function Decriptez(ByVal sir As String, ByVal capitol As Integer, ByVal verset As Long) As String
        Dim lung As Integer
        Dim codi As String = ""
        lung = sir.Length
        Dim i As Integer = 1
        While (i <= lung)
            Try
                codi = codi & (ChrW(Asc(Mid(sir, i, 1)) - IIf(verset > 12, 1, verset) + IIf(capitol > 11, 0, capitol) - 29))
            Catch ex As Exception

            End Try

            i = i + 1
        End While
        Decriptez = codi
    End Function


    ''' <summary>
    ''' Setting SelectedNode raises AfterSelect, which loads the text. On testament and book nodes
    ''' the node is expanded first, so the next visible node is its first child rather than its next
    ''' sibling.
    ''' </summary>
    Private Sub TSBNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBNext.Click
        If Not IsNothing(Me.TreeView1.SelectedNode) Then
            If Me.TreeView1.SelectedNode.Level = 0 Then
                Me.TreeView1.SelectedNode.Expand()
                Me.TreeView1.SelectedNode = Me.TreeView1.SelectedNode.NextVisibleNode
            ElseIf Me.TreeView1.SelectedNode.Level = 1 Then
                Me.TreeView1.SelectedNode.Expand()
                Me.TreeView1.SelectedNode = Me.TreeView1.SelectedNode.NextVisibleNode
            Else
                Me.TreeView1.SelectedNode = Me.TreeView1.SelectedNode.NextVisibleNode
            End If

        End If

    End Sub

    ''' <summary>
    ''' At testament level, the first Expand opens the previous testament. Its last book then
    ''' becomes the previous visible node, so the second Expand opens that book, and the selection
    ''' lands on its last chapter. At book level, expanding the previous book makes its last chapter
    ''' the target. Exceptions, such as having no previous node at the top of the tree, are
    ''' swallowed, so the selection stays where it is.
    ''' </summary>
    Private Sub TSBPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBPrevious.Click
        Try
            If Not IsNothing(Me.TreeView1.SelectedNode) Then
                If Me.TreeView1.SelectedNode.Level = 0 Then
                    Me.TreeView1.SelectedNode.PrevVisibleNode.Expand()
                    Me.TreeView1.SelectedNode.PrevVisibleNode.Expand()
                    Me.TreeView1.SelectedNode = Me.TreeView1.SelectedNode.PrevVisibleNode
                ElseIf Me.TreeView1.SelectedNode.Level = 1 Then
                    Me.TreeView1.SelectedNode.PrevVisibleNode.Expand()
                    Me.TreeView1.SelectedNode = Me.TreeView1.SelectedNode.PrevVisibleNode
                Else
                    Me.TreeView1.SelectedNode = Me.TreeView1.SelectedNode.PrevVisibleNode
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the settings dialog modally and gives it this form through FCB so it can act on this
    ''' window.
    ''' </summary>
    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click
        Dim frm As New frmSetariCarte
        frm.FCB = Me
        frm.ShowDialog()
    End Sub

End Class
