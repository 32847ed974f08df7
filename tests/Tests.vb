' The jobs of BIBLIA, run through its forms as the program joins them. Prints "N passed, N failed".
Imports BIBLIA

Module Tests
    Private Passed, Failed As Integer

    Function Main(ByVal args() As String) As Integer
        Run("J1 start: main window and database beside the program", AddressOf StartOpensMainWindow)
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        Return If(Failed = 0, 0, 1)
    End Function

    Sub Run(ByVal name As String, ByVal test As Action)
        Try
            test()
            Passed += 1
            Console.WriteLine("ok   " & name)
        Catch ex As Exception
            Failed += 1
            Console.WriteLine("FAIL " & name & ": " & ex.ToString())
        Finally
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                f.Close()
            Next
            ExecutSir("DELETE FROM tblAlteSetariCarte")
        End Try
    End Sub

    Sub Check(ByVal condition As Boolean, ByVal what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    Function StartMain() As frmStartUp
        Dim main As New frmStartUp
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Sub StartOpensMainWindow()
        Dim main As frmStartUp = StartMain()
        Check(main.Text = "X.Y. BIBLIA (2008)" AndAlso main.IsMdiContainer, "main window")
        Check(String.Join(",", main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text)) = "&Bilbia,&Ferestre,&Suport", "menus")
        Check(strConnection.EndsWith("Data Source=" & IO.Path.Combine(Application.StartupPath, "Biblia.mdb")), strConnection)
        Check(DLookUp("Denumire_T", "tblTestamente", "ID_Testament=2").ToString = "Noul Testament", "database beside the program")
    End Sub
End Module
