''' <summary>
''' Shows the book settings listed in tblAlteSetari in a property grid and saves edited values for
''' one window. On load, PopulezPGrid reads every setting row. It picks a .NET type from TipData,
''' parses the stored text, and adds a PropertySpec and its value to MyOwnClassBag. The bag is then
''' bound to the grid. Button1 walks the same bag, turns each value that differs from its spec's
''' DefaultValue back into the text format the loader parses, and replaces that window's row in
''' tblAlteSetariCarte. FCB must be set before the form loads, because both methods read
''' FCB.numarForma.
''' </summary>
Public Class frmSetariCarte
    Public FCB As frmBiblia
    ''' <summary>
    ''' Holds the specs and current values, indexed by setting name; the loader fills it, the grid
    ''' edits it and Button1_Click reads it back.
    ''' </summary>
    Private MyOwnClassBag As PropertyTable = New PropertyTable

    Private Sub frmSetariCarte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulezPGrid()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Sub PopulezPGrid()
        Dim iType As Type
        Dim Cat As String
        Dim ValPG, Vals As Object
        Dim sAfiseazaTip As String = Nothing
        ' The connection is opened before the Try, so the Finally block closes it only once the
        ' open has succeeded.
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(modFunctiiAccess.strConnection)
        cn.Open()
        ' Each row describes one setting: its name, TipData, Categorie, Descriere and default
        ' Valoare.
        Dim cmd1 As OleDb.OleDbCommand = New OleDb.OleDbCommand("SELECT * FROM tblAlteSetari WHERE TipSetare='Carte'", cn)
        Try
            Dim rst1 As OleDb.OleDbDataReader = cmd1.ExecuteReader
            Dim UITypeEditor, TypeConverter As System.Type
            Dim FS As FontStyle
            While rst1.Read
                ' A value saved for this window overrides the default in tblAlteSetari.Valoare; an
                ' empty result falls back to that default: in sValoare, and in the Else branches for colours and fonts.
                Vals = DLookUp("Valoare", "QAlteSetariCarte", "NrForma=" & Me.FCB.numarForma & " AND ID_Setare=" & rst1("ID_Setare"))
                ' IIf returns an Object, so ToString is applied after the choice; for example, an
                ' empty Vals with Valoare "12" gives "12".
                Dim sValoare As String = IIf(Vals.ToString = "", rst1("Valoare"), Vals).ToString
                Dim myTypeString As String = rst1("TipData").ToString
                ' A blank TipData is handled as a string, and a blank category groups the setting
                ' under "Misc".
                If myTypeString = "" Then myTypeString = "String"
                Cat = rst1("Categorie").ToString
                If Cat = "" Then Cat = "Misc"
                ' These are reset on every row so an editor, converter, type or value from the
                ' previous setting is not reused.
                UITypeEditor = Nothing ' Type UITypeEditor nu semnaleaza eroare
                TypeConverter = Nothing
                iType = Nothing
                ValPG = Nothing
                Select Case myTypeString
                    Case "Color"
                        iType = GetType(System.Drawing.Color)
                        If Not Vals.ToString = "" Then
                            ' Colours are stored as "R;G;B"; for example, "255;0;0" gives pure
                            ' red. Vals is an Object, so Split is late bound.
                            Dim vR As Integer = Vals.Split(";")(0)
                            Dim vG As Integer = Vals.Split(";")(1)
                            Dim vB As Integer = Vals.Split(";")(2)
                            ValPG = Color.FromArgb(vR, vG, vB)
                        Else
                            Vals = rst1("Valoare").ToString
                            Dim vR As Integer = Vals.Split(";")(0)
                            Dim vG As Integer = Vals.Split(";")(1)
                            Dim vB As Integer = Vals.Split(";")(2)
                            ValPG = Color.FromArgb(vR, vG, vB)
                        End If
                    Case "Date"
                        iType = GetType(System.DateTime)
                        ' An empty date leaves ValPG as Nothing.
                        If Not sValoare = "" Then ValPG = CDate(sValoare)
                    Case "Font"
                        iType = GetType(System.Drawing.Font)
                        If Not Vals.ToString = "" Then
                            ' Fonts are stored as "name;size;bold;italic;strikeout;underline" with
                            ' "1" flags. A new FontStyle is Regular, so "Arial;12;1;0;0;1" gives a
                            ' 12-point bold underlined Arial.
                            FS = New FontStyle
                            If Vals.Split(";")(2) = "1" Then FS = FS Or System.Drawing.FontStyle.Bold
                            If Vals.Split(";")(3) = "1" Then FS = FS Or System.Drawing.FontStyle.Italic
                            If Vals.Split(";")(4) = "1" Then FS = FS Or System.Drawing.FontStyle.Strikeout
                            If Vals.Split(";")(5) = "1" Then FS = FS Or System.Drawing.FontStyle.Underline
                            ValPG = New System.Drawing.Font(Vals.Split(";")(0).ToString, Vals.Split(";")(1), FS)
                        Else
                            Vals = rst1("Valoare").ToString
                            FS = New FontStyle
                            If Vals.Split(";")(2) = "1" Then FS = FS Or System.Drawing.FontStyle.Bold
                            If Vals.Split(";")(3) = "1" Then FS = FS Or System.Drawing.FontStyle.Italic
                            If Vals.Split(";")(4) = "1" Then FS = FS Or System.Drawing.FontStyle.Strikeout
                            If Vals.Split(";")(5) = "1" Then FS = FS Or System.Drawing.FontStyle.Underline
                            ValPG = New System.Drawing.Font(Vals.Split(";")(0).ToString, Vals.Split(";")(1), FS)
                        End If
                    Case "String"
                        iType = GetType(String)
                        ValPG = sValoare
                    Case "Boolean"
                        iType = GetType(Boolean)
                        ' Button1_Click saves booleans as "1" or "0", which CType turns into True
                        ' or False.
                        ValPG = CType(sValoare, Boolean)
                    Case "Integer"
                        iType = GetType(Int32)
                        ValPG = CType(sValoare, Integer)
                    ' The case label matches the TipData text exactly as written; the value is a
                    ' Double shown through CurrencyConverter.
                    Case "Curency"
                        iType = GetType(Double)
                        If Not sValoare = "" Then ValPG = CDbl(sValoare)
                        TypeConverter = GetType(CurrencyConverter)
                End Select
                ' Any TipData not matched above is shown as plain text.
                If IsNothing(iType) Then
                    iType = GetType(String)
                    ValPG = sValoare
                End If
                ' The longer constructor is used whenever an editor or converter has been chosen;
                ' in this method, only the Curency case sets one.
                If IsNothing(UITypeEditor) = False Then
                    Me.MyOwnClassBag.Properties.Add(New PropertySpec(rst1("NumeSetare").ToString, iType, Cat, rst1("Descriere").ToString, ValPG, UITypeEditor, TypeConverter))
                ElseIf IsNothing(TypeConverter) = True Then
                    Me.MyOwnClassBag.Properties.Add(New PropertySpec(rst1("NumeSetare").ToString, iType, Cat, rst1("Descriere").ToString, ValPG))
                Else
                    Me.MyOwnClassBag.Properties.Add(New PropertySpec(rst1("NumeSetare").ToString, iType, Cat, rst1("Descriere").ToString, ValPG, UITypeEditor, TypeConverter))
                End If
                ' The grid shows this stored value, and Button1_Click reads it back by the same
                ' name.
                Me.MyOwnClassBag(rst1("NumeSetare").ToString) = ValPG
            End While
        Finally
            cmd1.Dispose()
            cn.Close()
        End Try
        Me.PropertyGrid1.SelectedObject = MyOwnClassBag
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim myVal As String
        Dim vl As Object
        For iP As Integer = 0 To Me.MyOwnClassBag.Properties.Count - 1
            Dim propertySpec As PropertySpec = Me.MyOwnClassBag.Properties.Item(iP)
            vl = MyOwnClassBag(propertySpec.Name)
            ' Only values that differ from the spec's DefaultValue are written.
            If Not Object.Equals(vl, propertySpec.DefaultValue) Then
                ' The type is matched by name, and its members are read late bound, producing the
                ' same formats PopulezPGrid parses.
                If vl.GetType.Name = "Color" Then
                    myVal = vl.R & ";" & vl.G & ";" & vl.B
                End If
                If vl.GetType.Name = "Font" Then
                    myVal = vl.Name & ";" & vl.SizeInPoints & ";" & IIf(vl.Bold, "1", "0") & ";" & IIf(vl.Italic, "1", "0") & ";" & IIf(vl.Strikeout, "1", "0") & ";" & IIf(vl.Underline, "1", "0")
                End If
                If vl.GetType.Name = "String" Then
                    myVal = vl
                End If
                If vl.GetType.Name = "Boolean" Then
                    ' Booleans are saved as "1" or "0" rather than as True or False.
                    myVal = IIf(vl = True, "1", "0")
                End If
                If vl.GetType.Name = "Double" Then
                    myVal = vl.ToString
                End If
                If vl.GetType.Name = "Int32" Then
                    myVal = vl.ToString
                End If
                If vl.GetType.Name = "DateTime" Then
                    myVal = vl.ToString
                End If
                ' The setting is identified by its NumeSetare text, because the spec keeps only
                ' the name.
                Dim idSetare As Object = DLookUp("ID_Setare", "tblAlteSetari", "NumeSetare='" & propertySpec.Name & "'")
                ' Deleting before inserting replaces any value already saved for this setting and
                ' window.
                ExecutSir("DELETE FROM tblALteSetariCarte WHERE ID_Setare=" & idSetare & " AND NrForma=" & Me.FCB.numarForma)
                ' Single quotes inside the value are doubled so that it stays one SQL string
                ' literal.
                ExecutSir("INSERT INTO tblAlteSetariCarte (ID_Setare,NrForma,Valoare) VALUES (" & idSetare & "," & Me.FCB.numarForma & ",'" & Replace(myVal, "'", "''") & "')")
            End If
        Next
        ' Runs once after the loop, even when no value was written.
        Me.FCB.FormatezSetari()
    End Sub


End Class
