' Fills and reads the order form's price, stock and payment fields from a MySQL database over
' ODBC. Button24 takes the article in Label3 and the customer in Label34, shows the last price and
' discount charged, then runs two stock queries that fill the quantity labels. Button13 loads
' ComboBox1 with payment entries, and the ComboBox1 handler splits the chosen entry back into
' Label70 and TextBox5. Button25 resets the filter labels and reruns Button1_Click. Connection
' settings come from Configurazione.CONFIG keys "10" to "14", and the table prefix comes from key
' "20".
Imports System.Data.Odbc
Imports System.Math
Partial Public Class Form1

    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox

    Private Sub Button24_Click(sender As System.Object, e As System.EventArgs) Handles Button24.Click

        Dim cliente As String
        Dim cmd As OdbcCommand
        Dim conn As OdbcConnection
        Dim tabart As String
        Dim prezzoultimo, scontoultimo, datai As Object
        Dim articolo As String
        Dim reader As OdbcDataReader
        Dim Server, Port, Databas, Useri, Passwor As String
        Dim query As String

        tabart = "oc_corpo"

        prezzoultimo = ""

        Server = Configurazione.CONFIG("10")
        Databas = Configurazione.CONFIG("11")
        Port = Configurazione.CONFIG("12")
        Useri = Configurazione.CONFIG("13")
        Passwor = Configurazione.CONFIG("14")

        conn = New OdbcConnection
        conn.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & Server & ";Database=" & Databas & ";User=" & Useri & ";Password=" & Passwor & ";Option=3;"

        cliente = Label34.Text

        'RICERCA PREZZO ULTIMO ACQUISTO

        articolo = Label3.Text

        ' Sorting by ID descending makes the first row read the most recent one. ODBC binds "?"
        ' markers by position, so the AddWithValue calls must stay in the same order as the
        ' markers.
        query = "SELECT * FROM " & tabart & " where cliente=? and prodotto =? ORDER BY ID DESC"
        conn.Open()
        cmd = New OdbcCommand(query, conn)
        cmd.Parameters.AddWithValue("@cliente", cliente)
        cmd.Parameters.AddWithValue("@prodotto", articolo)
        reader = cmd.ExecuteReader()

        ' When no row matches, Read returns False and GetString throws. The empty Catch then
        ' leaves prezzoultimo as "", so the "-" branch below runs.
        Try
            reader.Read()
            datai = reader.GetString(1)
            prezzoultimo = reader.GetString(7)
            scontoultimo = reader.GetString(8)

        Catch
        End Try

        If (Not articolo = "" And prezzoultimo <> "") Then
            Label33.Text = "Prezzo: " & prezzoultimo & " Sconto: " & scontoultimo & "% "
            ' Takes up to 19 characters of the stored date text, starting at character 10.
            GroupBox6.Text = "Ultimo Prezzo del " & Mid(datai, 10, 19)
            TextBox6.Text = prezzoultimo
            TextBox2.Text = scontoultimo

        End If

        ' This is the complement of the condition above, so exactly one of the two branches
        ' updates Label33 and GroupBox6.
        If (articolo = "" Or prezzoultimo = "") Then
            Label33.Text = "-"
            GroupBox6.Text = "Ultimo Prezzo "
        End If

        'ricerca saldo

        Try

            ' These placeholders stay visible if the stock query throws, because the Catch only
            ' shows the message.
            Label26.Text = "0**"
            Label30.Text = "0**"

            Label67.Text = 0    'esist.
            Label66.Text = 0
            Label65.Text = 0
            Label64.Text = 0

            prezzoultimo = ""


            Dim Codaz As String = Configurazione.CONFIG("20")
            Dim primoanno As String = Configurazione.CONFIG("1")

            Dim tabord1 As String = Codaz & "_artp_qta"
            Dim tabord2 As String = Codaz & "_artp_ordi"

            Dim anno As Integer = DateTime.Now().Year
            ' The year index is counted from CONFIG("1"), with the text converted implicitly. For
            ' example, if the current year is five years after primoanno, iniziotriennio is 6, and
            ' the query filters NGB_ANNO = 6.
            Dim iniziotriennio As Double = anno - primoanno + 1

            articolo = Label3.Text

            ' Only the article is a parameter. The year index is written into the SQL text.
            query = "SELECT * FROM " & tabord1 & " AS A left JOIN " & tabord2 & " as B on A.CKY_ART = B.cky_art where A.CKY_ART = ? and NGB_ANNO = " & iniziotriennio

            TextBox7.Text = query

            cmd = New OdbcCommand(query, conn)
            cmd.Parameters.AddWithValue("@articolo", articolo)
            reader = cmd.ExecuteReader()
            ' The result of Read is not checked. Each column read below has its own Try, so a
            ' missing row leaves that figure at 0.
            reader.Read()

            Dim venanno As String
            Dim impegnato As String
            Dim esistnzembref As String
            Dim ordinatombref As String

            venanno = 0
            impegnato = 0
            esistnzembref = 0
            ordinatombref = 0

            Try
                ' Val turns text that is empty or not numeric into 0. For example, columns 5, 6
                ' and 7 holding "10", "4" and "2" give 12.
                venanno = Val(reader.GetString(5)) + Val(reader.GetString(6)) - Val(reader.GetString(7))
            Catch
            End Try

            Try
                esistnzembref = reader.GetString(12)
            Catch
            End Try

            Try
                impegnato = reader.GetString(13)
            Catch
            End Try

            Try
                ordinatombref = reader.GetString(14)
            Catch
            End Try

            Dim esistnzembref0 As String
            ' For example, venanno 12, esistnzembref 50, impegnato 5 and ordinatombref 3 give 54,
            ' which is stored as text.
            esistnzembref0 = Val(venanno) + Val(esistnzembref) - Val(impegnato) - Val(ordinatombref)

            Label26.Text = venanno
            Label30.Text = esistnzembref0

            Label67.Text = venanno
            Label66.Text = esistnzembref
            ' Label65 shows the committed and ordered quantities combined, as one number.
            Label65.Text = Val(impegnato) + Val(ordinatombref)
            Label64.Text = esistnzembref0

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        ' The third block reads the article from the _artm_vid/_vidad join with no year filter.
        ' Any exception here only moves focus to TextBox1.
        Try

            Label18.Text = 0
            Label15.Text = 0
            Label19.Text = 0
            Label24.Text = 0

            prezzoultimo = ""

            Dim coditta As String = Configurazione.CONFIG("20")
            Dim primoanno As String = Configurazione.CONFIG("1")

            Dim tabord1 As String = coditta & "_artm_vid"
            Dim tabord2 As String = coditta & "_vidad"

            Dim anno As Integer = DateTime.Now().Year
            Dim iniziotriennio As Double = anno - primoanno + 1

            articolo = Label3.Text

            query = "SELECT * FROM " & tabord1 & " AS A left JOIN " & tabord2 & " as B on A.CKY_ART = B.cky_art where A.CKY_ART = ? "

            TextBox7.Text = query

            cmd = New OdbcCommand(query, conn)
            cmd.Parameters.AddWithValue("@articolo", articolo)
            reader = cmd.ExecuteReader()
            reader.Read()

            Dim impegnato1 As String
            Dim esistenza As String
            Dim datai2 As Object

            ' If GetDouble throws, the variable stays Nothing, and the label it is assigned to
            ' shows empty text.
            Try
                impegnato1 = reader.GetDouble(5)
            Catch
            End Try

            Try
                datai2 = reader.GetDouble(4)
            Catch
            End Try

            Try
                esistenza = reader.GetDouble(6)
            Catch
            End Try

            Dim venditto As String
            Try
                ' The + operator on two Strings joins the text of columns 11 and 12. It does not
                ' add their numeric values.
                venditto = reader.GetString(11) + reader.GetString(12)
            Catch
            End Try

            Label24.Text = venditto
            Label18.Text = impegnato1
            Label15.Text = datai2
            Label19.Text = esistenza

            conn.Close()

            TextBox1.Focus()

        Catch
            TextBox1.Focus()
        End Try


    End Sub

    Private Sub Button25_Click(sender As System.Object, e As System.EventArgs) Handles Button25.Click

        Label29.Text = "Filtro:"

        Label31.Text = "0"
        Label4.Text = "0"
        Label32.Text = "0"

        ' Reuses Button1's handler with the same sender and arguments once the filter labels have
        ' been reset.
        Button1_Click(sender, e)

    End Sub

    Private Sub Button13_Click_1(sender As System.Object, e As System.EventArgs) Handles Button13.Click

        'TENDINA TABELLA PAGAMENTO
        Dim tabartp As String

        tabartp = "tpagam_anapag"

        Dim cmd As OdbcCommand
        Dim conn As OdbcConnection
        Dim codice, descrizione, sconto As Object
        Dim reader As OdbcDataReader
        Dim query As String
        Dim Server, Port, Databas, Useri, Passwor As String


        Server = Configurazione.CONFIG("10")
        Databas = Configurazione.CONFIG("11")
        Port = Configurazione.CONFIG("12")
        Useri = Configurazione.CONFIG("13")
        Passwor = Configurazione.CONFIG("14")

        Dim codaziend As String = Configurazione.CONFIG("20")

        ' Payment tables are per company, named with the CONFIG("20") code followed by an
        ' underscore.
        tabartp = codaziend & "_" & tabartp

        conn = New OdbcConnection
        conn.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & Server & ";Database=" & Databas & ";User=" & Useri & ";Password=" & Passwor & ";Option=3;"

        query = "SELECT * FROM " & tabartp
        conn.Open()
        cmd = New OdbcCommand(query, conn)
        reader = cmd.ExecuteReader()
        Try
            ComboBox1.Items.Clear()
            ' Each row becomes "code-description;discount", built from columns 2, 3 and 10. The
            ' selection handler below relies on this format. If a row fails, filling stops and the
            ' items already added stay in the list.
            While reader.Read()
                codice = reader.GetString(2)
                descrizione = reader.GetString(3)
                sconto = reader.GetString(10)
                ComboBox1.Items.Add(codice + "-" + descrizione + ";" + sconto)
            End While
        Catch
        End Try
        conn.Close()


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        Dim index, index2, lenght As Integer

        ' InStr is 1-based and returns 0 when the character is absent. For "RB-Bonifico;2", index
        ' is 3, index2 is 12 and the length is 13, so TextBox5 gets "2" and Label70 gets "RB".
        ' Only the first "-" and the first ";" are used, so a code that contains "-" is cut short.
        index = InStr(ComboBox1.Text, "-")
        lenght = Len(ComboBox1.Text)
        index2 = InStr(ComboBox1.Text, ";")

        If index2 > 0 Then
            TextBox5.Text = Mid(ComboBox1.Text, index2 + 1, lenght - index2)
        End If

        If index > 0 Then
            Label70.Text = Mid(ComboBox1.Text, 1, index - 1)
        Else
            Label70.Text = "0"
        End If

    End Sub

End Class
