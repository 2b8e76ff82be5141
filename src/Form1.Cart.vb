' Drives two grids on the form. DataGridView1 is a product list that the step buttons browse one
' row at a time into detail labels. DataGridView2 is a customer cart that is loaded from and saved
' to the carrello table of a MySQL database through ODBC. Button10 fills the cart for the customer
' code in Label34, Button27 replaces that customer's stored rows with the grid contents in one
' transaction, and Button7 shows Panel3 or, when hiding it, saves the cart first. Cart edits,
' deletions and discounts all lead to TOTALI_CARRELLO, and the totals, discount and save loops all
' leave out the last grid row.
Partial Public Class Form1

    ''' <summary>
    ''' TOTALI_CARRELLO writes the VAT total into Label36 and the net total into TextBox4. Button9
    ''' reads the discount from TextBox5, the step buttons put the list price in TextBox6 and reset
    ''' Label33 to "-". Label34 names the customer whose cart is loaded and saved. Label53 to
    ''' Label55 receive copies of Label29, Label31 and Label4, and Label58 and Label59 get the
    ''' prefixed texts from columns 9 and 8.
    ''' </summary>
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents sconto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label

    ''' <summary>
    ''' Toggles Panel3. Showing it places the panel at (100, 10), runs Button13_Click_1 and focuses
    ''' the cart grid. Hiding it first runs Button27_Click, so the cart is written to the database
    ''' before the panel disappears and focus returns to TextBox1.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If Panel3.Visible = False Then
            Panel3.Visible = True
            Panel3.Location = New Point(100, 10)
            Button13_Click_1(sender, e)
            DataGridView2.Focus()
        Else
            ' Saving comes before hiding. If the save fails, Button27 shows its own message box,
            ' and the panel is still hidden afterwards.
            Button27_Click(sender, e)
            Panel3.Visible = False
            TextBox1.Focus()
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Steps DataGridView1 up one row and copies that row's cells into the detail controls. On the
    ''' first row the selection stays put, but the handler calls and label copies after the If still
    ''' run.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        Try
            Application.DoEvents()
            ' Button3's handler runs while TextBox1 still holds its text, before both text boxes
            ' are cleared below, so that handler still sees the entry.
            If TextBox1.Text <> "" Then Button3_Click(sender, e)
            TextBox1.Text = ""
            TextBox2.Text = ""
            Label33.Text = "-"

            ' leggo la cella corrente della cella dove è posizionato il focus
            Dim rowindex As Integer
            rowindex = DataGridView1.CurrentCell.RowIndex

            Dim prodotto As Object

            ' Row 0 has no row above it, so only the steps after the If run.
            If rowindex < 1 Then
                rowindex = rowindex
            Else
                ' sposto il contenuto della cella precedente nella grid nella cella corrente
                DataGridView1.CurrentCell = DataGridView1.Rows(rowindex - 1).Cells(0)

                ' leggo la Posizione dello scroll verticale nella Grid e se è necessario sposto i valori della Grid
                ' a ritroso per visualizzare la righa corretta 
                DataGridView1.FirstDisplayedScrollingRowIndex = rowindex - 1
                ' From here rowindex names the newly selected row, and Label4 shows it as a
                ' zero-based index: moving up from row 3 shows 2.
                rowindex = rowindex - 1
                Label4.Text = rowindex
                ' aggiorno le maschere Label 

                Label3.Text = DataGridView1.Rows(rowindex).Cells(0).Value


                ' Together with Label3 from column 0, the mapping for both step buttons is: column
                ' 1 to Label2, column 2 to Label9 and the photo name, column 4 to Label1 and
                ' Label13, column 5 to Label48, column 7 to Label7 and TextBox6, columns 8 and 9
                ' prefixed into Label59 and Label58, and column 10 to Label26.
                Label2.Text = DataGridView1.Rows(rowindex).Cells(1).Value

                Label9.Text = DataGridView1.Rows(rowindex).Cells(2).Value

                Dim prezzo_listino As Object
                prezzo_listino = DataGridView1.Rows(rowindex).Cells(7).Value

                Label7.Text = prezzo_listino
                TextBox6.Text = prezzo_listino

                Label1.Text = DataGridView1.Rows(rowindex).Cells(4).Value
                Label13.Text = DataGridView1.Rows(rowindex).Cells(4).Value
                Label48.Text = DataGridView1.Rows(rowindex).Cells(5).Value
                Label59.Text = "C.Ult.:" + DataGridView1.Rows(rowindex).Cells(8).Value
                Label58.Text = "C.Std.:" + DataGridView1.Rows(rowindex).Cells(9).Value

                Label26.Text = (DataGridView1.Rows(rowindex).Cells(10).Value)
                prodotto = DataGridView1.Rows(rowindex).Cells(2).Value

                ' Cleared first so that, when the file is missing or unreadable and the load below
                ' throws, the picture stays empty rather than showing the previous product.
                PictureBox1.BackgroundImage = Nothing

                Try
                    ' The path is relative, so it resolves against the process's current
                    ' directory. A column 2 value of 1234 loads foto/1234.jpg.
                    PictureBox1.BackgroundImage = System.Drawing.Bitmap.FromFile("foto/" & prodotto & ".jpg")
                Catch

                End Try
                Application.DoEvents()

            End If

            ' Button15 and Button24 are guarded separately, so a failure in the first still lets
            ' the second run.
            Try
                Button15_Click(sender, e)
            Catch
            End Try
            Try
                Button24_Click(sender, e)
                Application.DoEvents()
            Catch
            End Try

            TextBox1.Focus()
            ' Unless Label29 reads "Testo:", Label29, Label31 and the new row index are copied to
            ' Label53, Label54 and Label55. Button11 sets Label29 to "Filtro:", which takes this
            ' branch.
            If Label29.Text <> "Testo:" Then
                Label53.Text = Label29.Text
                Label54.Text = Label31.Text
                Label55.Text = Label4.Text
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works like Button17 but steps one row down. The guard compares against the last index, so
    ''' with 5 rows the selection moves from 3 to 4 and then stays on 4, while the steps after the
    ''' If still run.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Try
            If TextBox1.Text <> "" Then Button3_Click(sender, e)
            TextBox1.Text = ""
            TextBox2.Text = ""
            Label33.Text = "-"

            Dim rowindex As Integer
            rowindex = DataGridView1.CurrentCell.RowIndex

            Dim rigatot As Integer
            rigatot = DataGridView1.Rows.Count - 1

            Dim prodotto As Object

            If rowindex >= DataGridView1.Rows.Count - 1 Then
                rowindex = rowindex

            Else

                DataGridView1.CurrentCell = DataGridView1.Rows(rowindex + 1).Cells(0)
                ' leggo la Posizione dello scroll verticale nella Grid e se è necessario sposto i valori della Grid
                ' a ritroso per visualizzare la righa corretta 
                DataGridView1.FirstDisplayedScrollingRowIndex = rowindex + 1

                rowindex = rowindex + 1
                Label4.Text = rowindex

                ' aggiorno le maschere Label 

                Label3.Text = DataGridView1.Rows(rowindex).Cells(0).Value


                Label2.Text = DataGridView1.Rows(rowindex).Cells(1).Value

                Label9.Text = DataGridView1.Rows(rowindex).Cells(2).Value
                Dim prezzo_listino As Object
                prezzo_listino = DataGridView1.Rows(rowindex).Cells(7).Value

                Label7.Text = prezzo_listino
                TextBox6.Text = prezzo_listino

                Label1.Text = DataGridView1.Rows(rowindex).Cells(4).Value
                Label13.Text = DataGridView1.Rows(rowindex).Cells(4).Value
                Label48.Text = DataGridView1.Rows(rowindex).Cells(5).Value
                Label59.Text = "C.Ult.:" + DataGridView1.Rows(rowindex).Cells(8).Value
                Label58.Text = "C.Std.:" + DataGridView1.Rows(rowindex).Cells(9).Value

                Label26.Text = (DataGridView1.Rows(rowindex).Cells(10).Value)

                prodotto = DataGridView1.Rows(rowindex).Cells(2).Value


                PictureBox1.BackgroundImage = Nothing
                Try
                    PictureBox1.BackgroundImage = System.Drawing.Bitmap.FromFile("foto/" & prodotto & ".jpg")
                    ' Only a successful load sets the FloralWhite background, so a missing photo
                    ' keeps whatever BackColor the box already had.
                    PictureBox1.BackColor = Color.FloralWhite
                Catch

                End Try

            End If
            Try
                Button15_Click(sender, e)
            Catch
            End Try


            Try
                Button24_Click(sender, e)
            Catch
            End Try


            TextBox1.Focus()

            If Label29.Text <> "Testo:" Then
                Label53.Text = Label29.Text
                Label54.Text = Label31.Text
                Label55.Text = Label4.Text
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Recomputes net, VAT and gross from column 4 (quantity), 5 (price), 6 (discount chain) and 7
    ''' (VAT percent) of the cart. Any error leaves the labels as they were.
    ''' </summary>
    Sub TOTALI_CARRELLO()
        Try
            Dim rowcount As Integer
            ' rowcount is one less than the row count, and the loop stops at rowcount - 1, so
            ' every row except the last is summed. Button9 and Button27 use the same range.
            rowcount = DataGridView2.Rows.Count - 1

            Dim acc As Decimal
            Dim punti As Decimal

            Dim qta As Decimal
            Dim prezzo As Decimal

            Dim tot As Decimal

            Dim totriga As Decimal
            Dim ivariga As Object
            Dim sconti As String


            Dim i As Integer
            Dim n As Integer
            Dim y As Integer

            punti = 0

            For i = 0 To rowcount - 1

                qta = DataGridView2.Rows(i).Cells(4).Value
                ' Rounds the quantity to three decimals through a string and back, under the current
                ' culture.
                qta = qta.ToString("0.000")
                ' Val reads only a dot as the decimal separator and stops at the first other
                ' character, so after the replace "12,50" becomes 12.5, while an empty cell gives
                ' 0.
                prezzo = Val(Replace(DataGridView2.Rows(i).Cells(5).Value, ",", "."))
                sconti = DataGridView2.Rows(i).Cells(6).Value
                ivariga = DataGridView2.Rows(i).Cells(7).Value

                Dim arContext() As String

                ' Discounts go into slots 1 to 9, and slot 0 is never filled. A tenth discount
                ' segment indexes past the array and throws, and the Catch then leaves the labels
                ' unchanged.
                y = 1
                Dim lunghezza As Integer

                ' The length is taken before the comma replace, which keeps it valid because each
                ' comma becomes exactly one dot.
                lunghezza = Len(sconti)
                sconti = Strings.Replace(sconti, ",", ".") 'in caso di numero con la virgola



                arContext = New String() {"", "", "", "", "", "", "", "", "", ""} ' forzo 10 elementi 

                ' estraggo i valori di sconto separati dal simbolo +
                For n = 1 To lunghezza
                    ' Splits on "+": "10+5" puts "10" in slot 1 and "5" in slot 2. Two "+" in a
                    ' row leave an empty slot, which Val reads as 0.
                    If Mid(sconti, n, 1) <> "+" Then
                        arContext(y) = arContext(y) + Mid(sconti, n, 1)

                    ElseIf Mid(sconti, n, 1) = "+" Then
                        y = y + 1
                    End If

                Next


                ' The line starts as quantity times price. Each of the nine steps below then takes
                ' its percent off the running result, so discounts compound: 2 × 10.00 with "10+5"
                ' becomes 18.00 and then 17.10, not 17.00. Empty slots subtract nothing.
                totriga = qta * prezzo

                ' Applico gli sconti in cascata separati dai simboli +

                totriga = totriga - totriga * Val(arContext(1)) / 100
                totriga = totriga - totriga * Val(arContext(2)) / 100
                totriga = totriga - totriga * Val(arContext(3)) / 100
                totriga = totriga - totriga * Val(arContext(4)) / 100
                totriga = totriga - totriga * Val(arContext(5)) / 100
                totriga = totriga - totriga * Val(arContext(6)) / 100
                totriga = totriga - totriga * Val(arContext(7)) / 100
                totriga = totriga - totriga * Val(arContext(8)) / 100
                totriga = totriga - totriga * Val(arContext(9)) / 100

                ' VAT is added per row on the discounted, unrounded line amount, so 17.10 at 22
                ' adds 3.762. Only the final sum is rounded.
                acc = acc + totriga * Val(ivariga) / 100
                ' Each line amount is rounded to two decimals through a string under the current
                ' culture before it is added. The net total is therefore a sum of cent-rounded
                ' lines, while the VAT total is not.
                punti = punti + totriga.ToString("0.00")


            Next

            ' Gross is the rounded net plus the unrounded VAT, rounded once more: 17.10 + 3.762 =
            ' 20.862, shown as 20.86, with VAT shown as 3.76.
            tot = punti + acc

            tot = tot.ToString("0.00")
            acc = acc.ToString("0.00")
            punti = punti.ToString("0.00")

            Label41.TextAlign = ContentAlignment.MiddleLeft
            Label36.TextAlign = ContentAlignment.MiddleLeft
            Label46.TextAlign = ContentAlignment.MiddleLeft

            Label41.Text = punti
            Label36.Text = acc
            Label46.Text = tot
            ' TextBox4 receives the same net value as Label41.
            TextBox4.Text = punti

        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Cancelled row edits, changed cell values, removal of the editing control and user row
    ''' deletions each call TOTALI_CARRELLO, so the total labels follow these changes to the cart.
    ''' </summary>
    Private Sub DataGridView2_CancelRowEdit(sender As System.Object, e As System.Windows.Forms.QuestionEventArgs) Handles DataGridView2.CancelRowEdit
        TOTALI_CARRELLO()
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub DataGridView2_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellValueChanged
        TOTALI_CARRELLO()
    End Sub

    Private Sub DataGridView2_CellValueNeeded(sender As System.Object, e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles DataGridView2.CellValueNeeded

    End Sub

    Private Sub DataGridView2_ControlRemoved(sender As System.Object, e As System.Windows.Forms.ControlEventArgs) Handles DataGridView2.ControlRemoved
        TOTALI_CARRELLO()
    End Sub

    ''' <summary>
    ''' Escape in the cart grid acts like Button7, and with Panel3 visible that saves the cart and
    ''' hides the panel.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Escape Then
            Button7_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Records the entered row's index in ts_PosCarrello, which Button26 reads to choose the row to
    ''' delete.
    ''' </summary>
    Private Sub DataGridView2_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.RowEnter
        ' leggo la cella corrente della cella dove è posizionato il focus
        Dim rowindex As Integer
        rowindex = e.RowIndex
        ts_PosCarrello.Text = rowindex

    End Sub

    Private Sub DataGridView2_UserDeletedRow(sender As System.Object, e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView2.UserDeletedRow
        TOTALI_CARRELLO()
    End Sub

    ''' <summary>
    ''' Removes the row whose index ts_PosCarrello holds. Text that is not a number, or an index
    ''' outside the grid, throws and shows the message box without recomputing totals.
    ''' </summary>
    Private Sub Button26_Click(sender As System.Object, e As System.EventArgs) Handles Button26.Click
        ' cancello la riga sul carrello corrente
        Try
            Dim y As String
            y = ts_PosCarrello.Text
            DataGridView2.Rows.RemoveAt(y)
            TOTALI_CARRELLO()


        Catch
            MsgBox("eccezione non Gestita")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the TextBox5 value to column 6 of every row except the last. An existing "10"
    ''' becomes "10+5" when 5 is applied, and TOTALI_CARRELLO then compounds both discounts.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        ' applicazione sconto su tutto carrello
        ' i valori vengono accodati a quelli precedenti con un + come separatore

        Try
            Dim rowcount As Integer
            rowcount = DataGridView2.Rows.Count - 1

            Dim i As Integer

            For i = 0 To rowcount - 1
                If DataGridView2.Rows(i).Cells(6).Value = "" Then

                    DataGridView2.Rows(i).Cells(6).Value = TextBox5.Text
                Else

                    DataGridView2.Rows(i).Cells(6).Value = DataGridView2.Rows(i).Cells(6).Value + "+" + TextBox5.Text
                End If
            Next
            TextBox5.Text = ""
            TOTALI_CARRELLO()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Enter in the discount box applies the discount just as clicking Button9 does.
    ''' </summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button9_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    ''' <summary>
    ''' Moves the cart selection up one row and scrolls it to the top. Unlike Button17, it fills no
    ''' labels.
    ''' </summary>
    Private Sub Button22_Click(sender As System.Object, e As System.EventArgs) Handles Button22.Click
        ' leggo la cella corrente della cella dove è posizionato il focus
        Dim rowindex As Integer
        rowindex = DataGridView2.CurrentCell.RowIndex

        If rowindex < 1 Then
            rowindex = rowindex
        Else
            ' sposto il contenuto della cella precedente nella grid nella cella corrente
            DataGridView2.CurrentCell = DataGridView2.Rows(rowindex - 1).Cells(0)
            ' leggo la Posizione dello scroll verticale nella Grid e se è necessario sposto i valori della Grid
            ' a ritroso per visualizzare la righa corretta 
            DataGridView2.FirstDisplayedScrollingRowIndex = rowindex - 1
        End If
    End Sub

    ''' <summary>
    ''' Moves the cart selection down one row and stops on the last row index. It fills no labels
    ''' either.
    ''' </summary>
    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim rowindex As Integer
        rowindex = DataGridView2.CurrentCell.RowIndex
        Dim rowcount As Integer
        rowcount = DataGridView2.Rows.Count - 1

        If rowindex >= DataGridView2.Rows.Count - 1 Then
            rowindex = rowindex
        Else

            DataGridView2.CurrentCell = DataGridView2.Rows(rowindex + 1).Cells(0)
            ' leggo la Posizione dello scroll verticale nella Grid e se è necessario sposto i valori della Grid
            ' a ritroso per visualizzare la righa corretta 
            DataGridView2.FirstDisplayedScrollingRowIndex = rowindex + 1
        End If
    End Sub

    ''' <summary>
    ''' Resets the detail fields, then rebuilds the cart grid from the carrello rows whose cliente
    ''' equals Label34's text.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Label3.Text = ""
        Label2.Text = ""
        Label13.Text = ""
        Label24.Text = ""
        Label9.Text = ""
        Label48.Text = ""
        TextBox1.Text = "0,00"
        Label7.Text = "0,00"
        Label8.Text = "€ 0,00"

        Dim qtacli As String
        Dim codcli As String = Nothing
        Dim prodotto As String
        Dim descrizione As String
        Dim confezione As String
        Dim prezzo As String
        Dim iva As String = Nothing
        Dim sconto As String
        Dim codaltbase As String


        Try
            ' Rows are cleared before anything is read, so a failed query leaves an empty cart,
            ' and a failure partway through the read keeps only the rows added so far.
            DataGridView2.Rows.Clear()


            Dim tabelladaleggere As String
            tabelladaleggere = "carrello"

            Dim MySQL_HOST As String
            Dim MySQL_DB As String
            Dim MySQL_PASS As String
            Dim MySQL_USER As String

            ' Host, database, user and password come from Configurazione.CONFIG under keys 10, 11,
            ' 13 and 14, the same keys Button27 uses to save.
            MySQL_HOST = Configurazione.CONFIG("10")
            MySQL_DB = Configurazione.CONFIG("11")
            MySQL_USER = Configurazione.CONFIG("13")
            MySQL_PASS = Configurazione.CONFIG("14")

            Dim connection As System.Data.Odbc.OdbcConnection
            connection = New System.Data.Odbc.OdbcConnection()
            connection.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & MySQL_HOST & ";Database=" & MySQL_DB & ";User=" & MySQL_USER & ";Password=" & MySQL_PASS & ";Option=3;"

            codaltbase = Label34.Text ' prendo il tipo cliente dalla textbox corrente in attesa di migliore Gestione

            Dim query As String
            ' ODBC binds "?" by position, so the parameter name passed below serves only as a
            ' label.
            query = "SELECT * FROM " & tabelladaleggere & " where cliente=?"
            connection.Open()
            Dim cmd = New System.Data.Odbc.OdbcCommand(query, connection)
            cmd.Parameters.AddWithValue("cliente", codaltbase)
            Dim reader As System.Data.Odbc.OdbcDataReader = cmd.ExecuteReader()

            ' Ordinal 0 is skipped, and ordinals 1 to 8 fill grid columns 0 to 7 in order. A NULL
            ' in ordinals 1 to 6 makes GetString throw, which ends the load.
            Do While reader.Read()
                codcli = reader.GetString(1)
                prodotto = reader.GetString(2)
                descrizione = reader.GetString(3)
                confezione = reader.GetString(4)
                qtacli = reader.GetString(5)
                prezzo = reader.GetString(6)

                ' If column 7 or 8 cannot be read, the error is ignored. sconto and iva then
                ' keep the previous row's values, since they are declared outside the loop.
                Try
                    sconto = reader.GetString(7)
                    iva = reader.GetString(8)
                Catch
                End Try
                DataGridView2.Rows.Add(codcli, prodotto, descrizione, confezione, qtacli, prezzo, sconto, iva)
            Loop

            connection.Close()
            ' Totals are recomputed once all rows are in, and then Button13_Click and
            ' Button15_Click run.
            TOTALI_CARRELLO()
            Button13_Click(sender, e)
            Button15_Click(sender, e)




        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Sets Label29 to "Filtro:" and Label31, Label4 and Label32 to "0", then runs Button1_Click.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        Label29.Text = "Filtro:"
        Label31.Text = "0"
        Label4.Text = "0"
        Label32.Text = "0"
        Button1_Click(sender, e)
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        Close()
    End Sub

    Private Sub Button61_Click(sender As System.Object, e As System.EventArgs) Handles Button61.Click
        ' Starts utility\tastiera\tastiera.exe relative to the current directory, in a normal
        ' window that does not take focus.
        Shell("utility\tastiera\tastiera.exe", AppWinStyle.NormalNoFocus)
    End Sub

    Private Sub GroupBox3_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' Writes the cart grid back to the carrello table for the customer in Label34.
    ''' </summary>
    Private Sub Button27_Click(sender As System.Object, e As System.EventArgs) Handles Button27.Click
        ' Declared before the Try, so that the Catch can close it and roll the save back.
        Dim connection As New System.Data.Odbc.OdbcConnection()
        Try


            Dim codcli As String
            Dim prodotto As String
            Dim descrizione As String
            Dim confezione As String
            Dim qtacli As String
            Dim prezzo As String
            Dim sconto As String
            Dim iva As String
            Dim magazzino As String

            Dim codaltbase As String

            Dim lnr As Integer
            Dim nr As Integer

            ' Cerco e cancello tutti gli articoli impegnati dal cliente 
            ' se diverso da zero procedo alla creazione di un ordine nuovo 
            ' con lo stesso cliente


            Dim datalogo As String
            Dim codcliente As String

            Dim MySQL_HOST As String
            Dim MySQL_DB As String
            Dim MySQL_PASS As String
            Dim tabelladaleggere As String
            Dim MySQL_USER As String




            tabelladaleggere = "carrello"


            MySQL_HOST = Configurazione.CONFIG("10")
            MySQL_DB = Configurazione.CONFIG("11")
            MySQL_USER = Configurazione.CONFIG("13")
            MySQL_PASS = Configurazione.CONFIG("14")

            ' If the grid has no rows at all, Rows(0) throws here, before the connection opens, so
            ' the Catch reports the error and the stored cart is left as it was.
            datalogo = DataGridView2.Rows(0).Cells(0).Value + Date.Now


            connection.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & MySQL_HOST & ";Database=" & MySQL_DB & ";User=" & MySQL_USER & ";Password=" & MySQL_PASS & ";Option=3;"


            ' The cart shown is Label34's, as Button10 loads it, also when every line was deleted.
            codaltbase = Label34.Text
            Dim query As String
            query = "DELETE FROM " & tabelladaleggere & " where cliente=?"


            Dim cmd As System.Data.Odbc.OdbcCommand

            connection.Open()
            ' The delete and every insert share this transaction, which is committed only after
            ' the last insert succeeds.
            Dim transazione As System.Data.Odbc.OdbcTransaction = connection.BeginTransaction()

            cmd = New System.Data.Odbc.OdbcCommand(query, connection, transazione)
            ' The whole stored cart of this customer is deleted first and every grid row is then
            ' inserted again, in one transaction, so saving replaces and never merges.
            cmd.Parameters.AddWithValue("cliente", If(codaltbase, ""))
            nr = cmd.ExecuteNonQuery()


            ' metto in testo nel mio carrello 
            lnr = DataGridView2.Rows.Count - 1
            ' With one grid row or none, only the delete runs, so the customer's stored cart ends
            ' up empty.
            If lnr <= 0 Then
                lnr = lnr
            Else
                tabelladaleggere = "carrello"

                Dim i As Integer

                Dim rowcount As Integer

                rowcount = DataGridView2.Rows.Count - 1


                ' As in TOTALI_CARRELLO, the last grid row is not written: with 4 rows, rows 0 to
                ' 2 are inserted.
                For i = 0 To rowcount - 1


                    codcli = DataGridView2.Rows(i).Cells(0).Value
                    prodotto = DataGridView2.Rows(i).Cells(1).Value
                    descrizione = DataGridView2.Rows(i).Cells(2).Value
                    confezione = DataGridView2.Rows(i).Cells(3).Value
                    qtacli = DataGridView2.Rows(i).Cells(4).Value
                    prezzo = DataGridView2.Rows(i).Cells(5).Value
                    sconto = DataGridView2.Rows(i).Cells(6).Value
                    iva = DataGridView2.Rows(i).Cells(7).Value


                    ' Parameters are positional, so the ten AddWithValue calls below must stay in
                    ' the same order as this column list.
                    query = "insert INTO " & tabelladaleggere & " (cliente,prodotto,descrizione,confezione,quantita,prezzo,sconto,iva,magazzino,codalt) VALUES (?,?,?,?,?,?,?,?,?,?)"


                    cmd = New System.Data.Odbc.OdbcCommand(query, connection, transazione)
                    ' If(x, "") turns a Nothing value into an empty string, so every parameter is
                    ' bound to a value.
                    cmd.Parameters.AddWithValue("cliente", If(codcli, ""))
                    cmd.Parameters.AddWithValue("prodotto", If(prodotto, ""))
                    cmd.Parameters.AddWithValue("descrizione", If(descrizione, ""))
                    cmd.Parameters.AddWithValue("confezione", If(confezione, ""))
                    cmd.Parameters.AddWithValue("quantita", If(qtacli, ""))
                    cmd.Parameters.AddWithValue("prezzo", If(prezzo, ""))
                    cmd.Parameters.AddWithValue("sconto", If(sconto, ""))
                    cmd.Parameters.AddWithValue("iva", If(iva, ""))
                    cmd.Parameters.AddWithValue("magazzino", If(magazzino, ""))
                    cmd.Parameters.AddWithValue("codalt", If(codcliente, ""))
                    nr = cmd.ExecuteNonQuery()

                Next


                ' metto in testo nel mio carrello 
            End If
            transazione.Commit()
            connection.Close()

        Catch ex As Exception
            ' Closing with the transaction open keeps the stored cart as it was.
            connection.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
