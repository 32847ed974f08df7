''' <summary>
''' Serves as the MDI parent window of the application; on load it sets the connection from the
''' application's startup folder. Bible child forms are opened into six slots, indexed 0 to 5 in the
''' FormaDeschisa and FormeBiblia arrays, and NrFormeDeschise counts the forms opened that way. Each
''' tracked child receives its slot index and a reference to this form. Menu items arrange the
''' children, show the about dialog or end the program.
''' </summary>
Public Class frmStartUp
    ''' <summary>
    ''' Raised only by BibliaToolStripMenuItem2_Click, which refuses new forms once it reaches 6.
    ''' </summary>
    Public NrFormeDeschise As Integer
    ''' <summary>
    ''' The child opened here gets no slot and is not counted, so it falls outside the six-form
    ''' limit.
    ''' </summary>
    Private Sub BibliaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BibliaToolStripMenuItem1.Click
        'Biblia
        Dim frmB As New frmBiblia
        frmB.MdiParent = Me
        frmB.Show()
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Goes through the slot-tracked handler, so the toolbar button obeys the limit.
        BibliaToolStripMenuItem2_Click(sender, e)
    End Sub
    Private Sub DespreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DespreToolStripMenuItem.Click
        Dim frmD As New frmDespre
        frmD.ShowDialog()
    End Sub

    Private Sub PeOrizontalaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub PeVerticalaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub InCascadaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub frmStartUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Startup - Connection String
        SetConnection(Application.StartupPath)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        'Exit
    End Sub

    Private Sub BibliaToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BibliaToolStripMenuItem2.Click
        ' Example: if the count is 5 and slot 2 is the first free slot, the form opens there and
        ' the count becomes 6. The next click shows the warning instead.
        If NrFormeDeschise < 6 Then
            For I As Byte = 0 To 5
                If FormaDeschisa(I) = False Then
                    NrFormeDeschise += 1
                    FormeBiblia(I) = New frmBiblia
                    FormaDeschisa(I) = True
                    FormeBiblia(I).numarForma = I
                    FormeBiblia(I).MdiParent = Me
                    FormeBiblia(I).FSU = Me
                    FormeBiblia(I).Show()
                    ' Stops at the first free slot, so each click opens at most one form.
                    Exit For
                End If
            Next
        Else
            MsgBox("A-ti deschis prea multe forme!", MsgBoxStyle.Exclamation, "Biblia")
        End If
    End Sub

    Private Sub PeOrizontalaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeOrizontalaToolStripMenuItem1.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub PeVerticalaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeVerticalaToolStripMenuItem1.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub InCascadaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InCascadaToolStripMenuItem1.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        End
    End Sub

    Private Sub DespreToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DespreToolStripMenuItem1.Click
        Dim frmD As New frmDespre
        frmD.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
