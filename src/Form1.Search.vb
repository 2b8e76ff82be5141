' Searches a product table over ODBC and fills DataGridView1 with the results. It also builds a
' panel of clickable goods-group buttons that either open a subgroup or start a search, and copies
' the selected product with a quantity into the cart grid DataGridView2. The handlers pass state
' to each other through form controls. Label31 holds the search term or group code, and Label29
' holds the search mode ("Testo:" or "GrpMerc:"). Label42 holds the parent group shown in the
' panel, and Label4 with Label32 form a counter and a row count that can block a repeated search.
' A typical flow is panel or text search, then Button1_Click, then keyboard entry of a quantity,
' then Button3_Click.
Imports System.Data.Odbc

Partial Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        DataGridView1.Rows.Clear()
        TextBox1.Text = ""
        Label8.Text = "€ 0,00"
        TextBox1.Focus()

        Dim annoin As Double

        Dim sqlString As String
        Dim clcount
        ' Label4 is read before the search so that it can be raised by one afterwards. Because the
        ' value is untyped, "0" + 1 becomes the number 1 through late binding.
        clcount = Label4.Text
        Dim parametri As New List(Of String)

        ' Blocks the search when the stored row count is not greater than the counter, unless the
        ' counter is 0. For example, Label4 "1" and Label32 "0" exits here. Callers that want a
        ' fresh search set Label4 to "0" first, and Val of an empty label gives 0.
        If Val(Label32.Text) <= Val(Label4.Text) And Val(Label4.Text) <> 0 Then Exit Sub

        Dim table As String = "prodotti"

        ' The connection string is built from configuration entries, with the values inserted as
        ' plain text into the Server, Database, User and Password keys.
        Dim server As String = Configurazione.CONFIG("10")
        Dim DatabaseX As String = Configurazione.CONFIG("11")
        Dim utente As String = Configurazione.CONFIG("13")
        Dim pass As String = Configurazione.CONFIG("14")
        Dim annoscorta As String = Configurazione.CONFIG("1")
        Dim disponibili As String = Configurazione.CONFIG("21")
        Dim A As Integer
        Dim MySqlConn As System.Data.Odbc.OdbcConnection
        MySqlConn = New System.Data.Odbc.OdbcConnection
        MySqlConn.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" + server + ";Database=" + DatabaseX + ";User=" + utente + ";Password=" + pass + ";Option=3;"

        Dim annodel As DateTime = System.DateTime.Now
        A = annodel.Year
        ' The arithmetic converts the setting text to a number. The start year is the current year
        ' minus the setting plus one: a setting of 1 gives the current year, and 2 gives the
        ' previous year.
        annoin = A - annoscorta + 1

        ' Six blocks choose the query. With disponibili "SI", only rows with
        ' NMP_INV+NMP_CAR-NMP_SCAR above zero are kept. With "NO", there is no stock filter and
        ' rows with a null NGB_ANNO are also accepted. Label31 "0" lists everything, "GrpMerc:"
        ' does a prefix match on the group code, and "Testo:" does a substring match over four
        ' columns.
        If disponibili = "SI" Then
            If Label31.Text = "0" Then ' inserita precedentemente ricerca
                sqlString = "SELECT *  FROM " + table + " WHERE PRG_LISTINI=1  AND NGB_ANNO = " + CStr(annoin) + " AND NMP_INV+NMP_CAR-NMP_SCAR>0 ORDER BY CKY_MERC,CDS_ART"
                ' scrivi ricerca senza cliente
            End If
        End If
        If disponibili = "SI" Then
            If Label29.Text = "GrpMerc:" Then
                If Label31.Text <> "0" Then ' inserita precedentemente ricerca
                    ' A prefix match on the group code: a term of "AB" becomes the pattern "AB%".
                    sqlString = "SELECT *  FROM " + table + " WHERE PRG_LISTINI=1 AND NGB_ANNO = " + CStr(annoin) + " AND CKY_MERC LIKE ? AND NMP_INV+NMP_CAR-NMP_SCAR>0  ORDER BY CKY_MERC,CDS_ART "
                    parametri.Add(Label31.Text + "%")
                    ' scrivi ricerca senza cliente
                End If
            End If
        End If
        If disponibili = "SI" Then
            If Label29.Text = "Testo:" Then
                If Label31.Text <> "0" Then ' inserita precedentemente ricerca
                    sqlString = "SELECT *  FROM " + table + " WHERE NGB_ANNO = " + CStr(annoin) + " AND PRG_LISTINI=1 AND (CDS_ART LIKE ? OR CDS_AGGIUN_ART LIKE ? OR CKY_ART LIKE ? OR CSG_ART_ALT LIKE ?) AND NMP_INV+NMP_CAR-NMP_SCAR>0  ORDER BY CKY_MERC,CDS_ART "
                    ' ODBC placeholders are positional, so each of the four ? marks needs its own
                    ' copy of the pattern, added in the same order as they appear in the query.
                    parametri.Add("%" + Label31.Text + "%")
                    parametri.Add("%" + Label31.Text + "%")
                    parametri.Add("%" + Label31.Text + "%")
                    parametri.Add("%" + Label31.Text + "%")
                    ' scrivi ricerca senza cliente
                End If
            End If
        End If

        If disponibili = "NO" Then
            If Label31.Text = "0" Then
                sqlString = "SELECT *  FROM " + table + " WHERE PRG_LISTINI=1  AND (NGB_ANNO = " + CStr(annoin) + " OR NGB_ANNO IS NULL) ORDER BY CKY_MERC,CDS_ART"
                ' scrivi ricerca senza cliente
            End If
        End If

        If disponibili = "NO" Then
            If Label29.Text = "GrpMerc:" Then
                If Label31.Text <> "0" Then ' inserita precedentemente ricerca
                    sqlString = "SELECT *  FROM " + table + " WHERE PRG_LISTINI=1 AND (NGB_ANNO = " + CStr(annoin) + " OR NGB_ANNO IS NULL)  AND CKY_MERC LIKE ? ORDER BY CKY_MERC,CDS_ART "
                    parametri.Add(Label31.Text + "%")
                    ' scrivi ricerca senza cliente
                End If
            End If
        End If
        If disponibili = "NO" Then
            If Label29.Text = "Testo:" Then
                If Label31.Text <> "0" Then ' inserita precedentemente ricerca
                    sqlString = "SELECT *  FROM " + table + " WHERE (NGB_ANNO = " + CStr(annoin) + " OR NGB_ANNO IS NULL)  AND PRG_LISTINI=1 AND (CDS_ART LIKE ? OR CDS_AGGIUN_ART LIKE ? OR CKY_ART LIKE ? OR CSG_ART_ALT LIKE ?) ORDER BY CKY_MERC,CDS_ART "
                    parametri.Add("%" + Label31.Text + "%")
                    parametri.Add("%" + Label31.Text + "%")
                    parametri.Add("%" + Label31.Text + "%")
                    parametri.Add("%" + Label31.Text + "%")

                    ' scrivi ricerca senza cliente
                End If
            End If
        End If
        ' The final query text is shown on the form, in both Label56 and TextBox7.
        Label56.Text = sqlString
        TextBox7.Text = sqlString
        MySqlConn.Open()
        Dim Command1 As OdbcCommand

        Command1 = New OdbcCommand(sqlString, MySqlConn)
        For Each valore As String In parametri
            ' OdbcCommand binds by position, so the "?" name does not matter. Only the order of
            ' the list matters.
            Command1.Parameters.AddWithValue("?", valore)
        Next
        ' Ritornso dei dati
        Dim MyReader1 As OdbcDataReader
        MyReader1 = Command1.ExecuteReader

        Dim RIFERIMENTO
        Dim DESCRIZIONE1
        Dim DESCRIZIONE2
        Dim CODICE
        Dim UM
        Dim CONFEZIONE
        Dim GRUPPO
        Dim MOLTIPLO
        Dim DESCRIZIONE_GRUPPO
        Dim PREZZO_LISTINO
        Dim ALIQUOTA_IVA
        Dim COSTO_ULTIMO
        Dim COSTO_STANDARD

        ' Columns are read by position: 0 through 9 and 11 through 13, with 10 skipped. GetString
        ' throws on a database null, so these columns must hold values. Nothing here catches that
        ' exception.
        Do While MyReader1.Read()

            RIFERIMENTO = MyReader1.GetString(0)
            DESCRIZIONE1 = MyReader1.GetString(1)
            DESCRIZIONE2 = MyReader1.GetString(2)
            CODICE = MyReader1.GetString(3)
            UM = MyReader1.GetString(4)
            CONFEZIONE = MyReader1.GetString(5)
            GRUPPO = MyReader1.GetString(6)
            MOLTIPLO = MyReader1.GetString(7)
            DESCRIZIONE_GRUPPO = MyReader1.GetString(8)
            ALIQUOTA_IVA = MyReader1.GetString(9)
            PREZZO_LISTINO = MyReader1.GetString(11)
            COSTO_ULTIMO = MyReader1.GetString(12)
            COSTO_STANDARD = MyReader1.GetString(13)

            ' Each grid row has ten cells. The two descriptions are joined with no separator, and
            ' the group is shown as "code - description".
            DataGridView1.Rows.Add(RIFERIMENTO, DESCRIZIONE1 & DESCRIZIONE2, CODICE, UM, GRUPPO & " - " & DESCRIZIONE_GRUPPO, ALIQUOTA_IVA, CONFEZIONE, PREZZO_LISTINO, COSTO_ULTIMO, COSTO_STANDARD)
        Loop


        Label4.Text = CStr(clcount + 1)

        ' Selects the first row. Label32 gets Rows.Count minus one, and the guard at the top
        ' compares this value with Label4.
        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Label32.Text = CStr((DataGridView1.Rows.Count - 1))

        ' The detail labels take the values of the last row read, because the loop overwrites the
        ' variables on each pass. They do not come from the selected first row. If no rows were
        ' read, the variables stay Nothing.
        Label3.Text = RIFERIMENTO
        Label2.Text = DESCRIZIONE1 + DESCRIZIONE2
        Label9.Text = CODICE
        Label7.Text = PREZZO_LISTINO
        TextBox6.Text = PREZZO_LISTINO
        Label1.Text = DESCRIZIONE_GRUPPO
        Label13.Text = GRUPPO & " - " & DESCRIZIONE_GRUPPO
        Label20.Text = CONFEZIONE
        Label48.Text = ALIQUOTA_IVA
        Label59.Text = "C.Ult.:" + COSTO_ULTIMO
        Label58.Text = "C.Std:" + COSTO_STANDARD
        PictureBox1.BackgroundImage = Nothing

        Try
            ' The photo path is relative: the product code plus ".jpg" inside a "foto" folder. A
            ' missing or unreadable file is ignored and leaves the picture empty.
            PictureBox1.BackgroundImage = Image.FromFile("foto/" & CODICE & ".jpg")
        Catch
        End Try

        MySqlConn.Close()

        ' Each follow-up handler has its own empty catch, so an error in Button15_Click does not
        ' stop Button24_Click from running.
        Try

            Button15_Click(sender, e)

        Catch

        End Try

        Try
            Button24_Click(sender, e)
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Runs when a leaf group button is clicked. The button's Name holds the group code (set in
    ''' Button4_Click), so that code becomes the search term. The panel is emptied and hidden, and
    ''' Label4 is reset to "0" so the guard in Button1_Click lets the search through. Label29 is not
    ''' set here, so the mode stored last is used; premibutton stores "GrpMerc:".
    ''' </summary>
    Public Sub selezionearticolo(sender As Object, e As EventArgs)
        Label31.Text = sender.name
        Label42.Text = ""
        Button79_Click(sender, e)
        Panel2.Visible = False
        Button33_Click(sender, e)
        Label4.Text = "0"

        Button1_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Drills into a group: the clicked button's code becomes the parent in Label42, the mode is
    ''' set to group search, and the panel is cleared and rebuilt with that group's children.
    ''' </summary>
    Public Sub premibutton(sender As Object, e As EventArgs)
        Dim bottoncino = sender.name
        Label42.Text = bottoncino
        Label29.Text = "GrpMerc:"
        Button79_Click(sender, e)
        Button4_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Hides the panel and sets Label42 to "-", which Button4_Click reads as the top level.
    ''' </summary>
    Public Sub CHIUDIRICERCA(sender As Object, e As EventArgs)
        Panel2.Visible = False
        Button79_Click(sender, e)
        Label42.Text = "-"
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click

    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    Private Sub ToolStripStatusLabel1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Shows Panel2 at a fixed size and position, then loads from IMP_ANAMER the groups whose
    ''' CKY_MERC_PADRE matches Label42 and adds one button per group. Both try blocks have empty
    ''' catches, so a connection or query failure leaves the panel visible with whatever buttons
    ''' were added.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Panel2.Visible = True

        With Panel2
            Panel2.Size = New Size(800, 650) ' larghezza e altezza
            Panel2.Location = New Point(180, 80) ' X,Y
            Dim tabella As String

            Try

                Try


                    tabella = "IMP_ANAMER"

                    Dim server2 As String = Configurazione.CONFIG("10")
                    Dim DatabaseX2 As String = Configurazione.CONFIG("11")
                    Dim utente2 As String = Configurazione.CONFIG("13")
                    Dim pass2 As String = Configurazione.CONFIG("14")
                    Dim MySqlConn2 As System.Data.Odbc.OdbcConnection

                    MySqlConn2 = New System.Data.Odbc.OdbcConnection
                    MySqlConn2.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" + server2 + ";Database=" + DatabaseX2 + ";User=" + utente2 + ";Password=" + pass2 + ";Option=3;"


                    Dim Query1 As String

                    Dim col1, col2, col4, topX, dimlX As String


                    ' "-" selects the top-level rows, whose parent is an empty string. Any other
                    ' value is bound as a parameter.
                    If Label42.Text = "-" Then
                        Query1 = "SELECT * FROM " + tabella + " where CKY_MERC_PADRE =''"
                    End If
                    If Label42.Text <> "-" Then
                        Query1 = "SELECT * FROM " + tabella + " where CKY_MERC_PADRE =?"
                    End If

                    MySqlConn2.Open()
                    Dim Command2 As System.Data.Odbc.OdbcCommand
                    Command2 = New System.Data.Odbc.OdbcCommand(Query1, MySqlConn2)
                    If Label42.Text <> "-" Then
                        Command2.Parameters.AddWithValue("?", Label42.Text)
                    End If

                    Dim myReader2 As System.Data.Odbc.OdbcDataReader
                    myReader2 = Command2.ExecuteReader()
                    Dim x As Integer = 0
                    Dim y As Integer = 0

                    Do While myReader2.Read()

                        ' Each row has its own try block. CStr of a database null throws, so a row
                        ' with a null in columns 1 to 3 is skipped and the loop moves on.
                        Try
                            col4 = Trim(CStr(myReader2.GetValue(1))) ' cky_merc

                            col1 = Trim(CStr(myReader2.GetValue(2))) ' nome prodotto cky_merc_padre

                            col2 = Trim(CStr(myReader2.GetValue(3))) ' descrizione cdv_merc


                            Dim bottoneprodotto As New Button()
                            bottoneprodotto.Text = col2
                            ' Buttons are 112×61 and are placed on a 114×62 grid, which leaves a
                            ' 2-pixel gap. A button is placed first, then x moves on while it is
                            ' 600 or less. The left edges are 0, 114, … 570, 684 (plus 1), so a
                            ' row holds seven buttons and the last one ends at 797 inside the
                            ' 800-wide panel.
                            topX = 1 + y 'variabile che sposta il topY
                            dimlX = 1 + x
                            bottoneprodotto.Top = topX  'punti da sopra!
                            bottoneprodotto.Left = dimlX
                            bottoneprodotto.Size = New Size(112, 61)
                            bottoneprodotto.BackColor = Color.SteelBlue
                            bottoneprodotto.ForeColor = Color.White
                            bottoneprodotto.Font = New Font("Microsoft Sans Serif", 8)
                            ' The group code is stored as the button Name. premibutton and
                            ' selezionearticolo read it back through late-bound sender.name.
                            bottoneprodotto.Name = col4
                            ' -- nome assegnato

                            If col1 = "" Then
                                ' An empty value in the third column sends the click to
                                ' premibutton, which opens the subgroup. Any other value sends it
                                ' to selezionearticolo, which runs the search.
                                AddHandler bottoneprodotto.Click, AddressOf premibutton
                            Else
                                AddHandler bottoneprodotto.Click, AddressOf selezionearticolo

                            End If

                            .Controls.Add(bottoneprodotto)
                            If x <= 600 Then
                                x = x + 114
                            Else
                                x = 0
                                y = y + 62
                            End If

                        Catch

                        End Try


                    Loop

                    'aggiungere poi bottoni senza allungare variabili tanto una volta finito il loop le variabili sotto sono libere
                    Dim bottoneX As New Button()
                    ' The close button takes the next free slot after the last group button, using
                    ' the x and y left by the loop.
                    bottoneX.Text = "Chiudi"
                    topX = 1 + y
                    dimlX = 1 + x
                    bottoneX.Top = topX
                    bottoneX.Left = dimlX
                    bottoneX.Size = New Size(112, 61)
                    bottoneX.BackColor = Color.Green
                    bottoneX.ForeColor = Color.White
                    bottoneX.Font = New Font("Microsoft Sans Serif", 8)
                    bottoneX.Name = "CHIUDI"
                    AddHandler bottoneX.Click, AddressOf CHIUDIRICERCA
                    .Controls.Add(bottoneX)
                    If x <= 300 Then
                        x = x + 114
                    Else
                        x = 0
                        y = y + 62
                    End If

                    MySqlConn2.Close()

                Catch

                End Try


            Catch

            End Try


        End With

    End Sub

    ''' <summary>
    ''' Empties Panel2 before it is rebuilt or hidden. The pass over the controls is repeated once
    ''' for each control present at the start. Every control in Panel2 must be a Button, because the
    ''' For Each casts each item.
    ''' </summary>
    Private Sub Button79_Click(sender As Object, e As EventArgs) Handles Button79.Click


        For i = 0 To Panel2.Controls.Count - 1
            Dim btn As Button
            For Each btn In Panel2.Controls

                Panel2.Controls.Remove(btn)
            Next


        Next


    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click


    End Sub

    ''' <summary>
    ''' Enter moves to TextBox2, the arrow keys call Button16_Click and Button17_Click, and F12 adds
    ''' the product to the cart and returns focus to the quantity box. Any exception is swallowed.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown


        Try

            If e.KeyCode = Keys.Enter Then
                TextBox2.Focus()
            End If
            If e.KeyCode = Keys.Right Then
                Button16_Click(sender, e)
            End If
            If e.KeyCode = Keys.Left Then
                Button17_Click(sender, e)
            End If

            If e.KeyCode = Keys.F12 Then
                Button3_Click(sender, e)
                TextBox1.Focus()

            End If

        Catch

        End Try


    End Sub


    ''' <summary>
    ''' Totals are recomputed on every edit of the quantity, and errors from TOTALI are ignored.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            TOTALI()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the text-search panel. Opening it also resets Label4 to "0" so the next search is
    ''' not blocked by the guard in Button1_Click.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        If Panel1.Visible = False Then
            Panel1.Visible = True
            Panel1.Location = New Point(109, 170)
            TextBox3.Text = ""
            TextBox3.Focus()
            Label4.Text = "0"
        Else
            Panel1.Visible = False
            TextBox1.Focus()
        End If

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click



        ' The typed text becomes the term in text mode. Typing exactly "0" counts as no term and
        ' lists everything. Empty text gives the pattern "%%" in all four columns.
        Label31.Text = TextBox3.Text
        Label29.Text = "Testo:"
        Panel1.Visible = False
        Button1_Click(sender, e)


        TextBox1.Focus()
    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown

        Try
            If e.KeyCode = Keys.Enter Then
                Button6_Click(sender, e)
            End If
        Catch

        End Try

    End Sub

    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus


    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged



    End Sub

    ''' <summary>
    ''' Mirrors TextBox1_KeyDown, except that Enter sends focus back to the quantity box.
    ''' </summary>
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                TextBox1.Focus()
            End If
            If e.KeyCode = Keys.Right Then
                Button16_Click(sender, e)
            End If
            If e.KeyCode = Keys.Left Then
                Button17_Click(sender, e)
            End If
            If e.KeyCode = Keys.F12 Then
                Button3_Click(sender, e)
                TextBox1.Focus()

            End If
        Catch
            Exit Sub
        End Try
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            TOTALI()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds the product shown in the detail labels to the cart. This needs a product code in Label3
    ''' and a non-empty quantity.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click


        If Label3.Text = "" Then
            MsgBox("Articolo non selezionato...azione non possibile!!!", MsgBoxStyle.Critical)
        Else
            If Label3.Text = "" Then
                MsgBox("Articolo non selezionato...azione non possibile!!!", MsgBoxStyle.Critical)
            ElseIf TextBox1.Text <> "" Then

                Try


                    Dim nome As String = Label34.Text
                    Dim idProd As String = Label3.Text
                    Dim Descr1 As String = Label2.Text
                    ' Single quotes in the description are doubled before the text is stored in
                    ' the cart grid, so the cell holds two quote marks for each one typed.
                    Descr1 = Replace(Descr1, "'", "''")

                    ' Label48 holds the VAT percent, Label7 the list price and Label20 the package,
                    ' all set in Button1_Click.
                    Dim aliquota As String = Label48.Text
                    Dim prezzo As String = Label7.Text
                    Dim confezione As String = Label20.Text
                    ' Val reads only a leading number: "3x" gives 3 and "abc" gives 0.
                    Dim pz As Integer = Val(TextBox1.Text)
                    Dim scart As String = TextBox2.Text

                    Dim i As Integer

                    Dim articoli As Integer
                    Dim pos As Integer

                    Dim V As Boolean

                    articoli = DataGridView2.Rows.Count
                    V = False
                    pos = 0
                    ' Looks for a cart row with the same product code (cell 1) and the same
                    ' Label34 value (cell 0). If several rows match, the last one wins.
                    For i = 0 To articoli - 1
                        If DataGridView2.Rows(i).Cells(1).Value = idProd And DataGridView2.Rows(i).Cells(0).Value = nome Then
                            V = True
                            pos = i
                        End If
                    Next
                    ' An existing row is overwritten with the raw text of both boxes, even when
                    ' the quantity is zero. A new row is added only when the parsed quantity is
                    ' above zero.
                    If V = True Then
                        DataGridView2.Rows(pos).Cells(4).Value = TextBox1.Text
                        DataGridView2.Rows(pos).Cells(6).Value = TextBox2.Text
                    Else
                        If pz > 0 Then
                            DataGridView2.Rows.Add(nome, idProd, Descr1, confezione, pz, prezzo, scart, aliquota)
                        End If
                    End If
                Catch

                End Try

            End If
        End If


        ' The input boxes are cleared whether or not the product was added. Then Button27_Click
        ' and the cart totals run.
        TextBox1.Text = ""
        TextBox2.Text = ""
        Label8.Text = ""
        TextBox1.Focus()
        Button27_Click(sender, e)

        TOTALI_CARRELLO()

    End Sub

End Class
