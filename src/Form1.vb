' Form1 computes a discounted net unit price and a gross price with VAT for the article shown on
' the form. When the form loads, it runs Button10's click handler, launches an external keyboard
' program and shows Button18 only when configuration entry "2" is "SI". TOTALI reads the price
' from Label7, a "+"-separated chain of discount percentages from TextBox2 and a VAT rate from
' Label48. It writes the rounded net price to Label8 and the rounded gross price to Label51.
Partial Public Class Form1

    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents codart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ean As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrpMerc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents A_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents confez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents listino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents costoultimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents costostandard As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents esis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents disponibilita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label70 As System.Windows.Forms.Label

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Button10's click handler runs before the keyboard is launched and before the
        ' configuration check.
        Button10_Click(sender, e)
        ' The relative path is resolved against the working directory, and vbNormalNoFocus opens
        ' the keyboard window without taking focus from the form.
        Shell("utility\tastiera\tastiera.exe", vbNormalNoFocus)
        Dim CPER As String
        CPER = Configurazione.CONFIG("2")
        ' Any value other than exactly "SI", including an empty one, hides Button18.
        If CPER = "SI" Then
            Button18.Visible = True
        Else
            Button18.Visible = False
        End If
    End Sub

    Sub TOTALI()
        ' An empty quantity exits here. Val reads non-numeric text as 0.
        If TextBox1.Text = "" Then Exit Sub
        Dim prezzo, scorpo As Decimal
        Dim prz As Decimal = 0
        Dim qty As Decimal
        Dim txt As String
        Dim aliquota As String
        Dim lenTxt As Integer
        Dim cont As Integer
        qty = Val(TextBox1.Text)
        qty = qty.ToString("0.000")
        ' Commas become dots because Val only reads a period as the decimal separator, so "12,50"
        ' becomes 12.5 rather than 12.
        prezzo = Val(Replace(Label7.Text, ",", "."))
        txt = TextBox2.Text
        aliquota = Val(Label48.Text)
        lenTxt = Len(txt)
        txt = Replace(txt, ",", ".")
        ' Slot 0 is never filled, and slots 1 to 9 hold up to nine discount percentages in the
        ' order they were typed.
        Dim sc(9) As String
        sc(0) = ""
        sc(1) = ""
        sc(2) = ""
        sc(3) = ""
        sc(4) = ""
        sc(5) = ""
        sc(6) = ""
        sc(7) = ""
        sc(8) = ""
        sc(9) = ""

        cont = 1
        ' The loop splits on "+", so "10+5" gives sc(1)="10" and sc(2)="5", and "10++5" leaves
        ' sc(2) empty, which Val reads as a 0% step.
        For i As Integer = 1 To lenTxt

            If Mid(txt, i, 1) <> "+" Then
                sc(cont) = sc(cont) + Mid(txt, i, 1)
            Else
                If Mid(txt, i, 1) = "+" Then
                    cont = cont + 1
                End If
            End If

        Next i
        scorpo = prezzo

        ' Each discount applies to the price left after the previous one, so 100 with "10+5" gives
        ' 90 and then 85.5, not 85.
        scorpo = scorpo - (scorpo) * Val(sc(1)) / 100
        scorpo = scorpo - (scorpo) * Val(sc(2)) / 100
        scorpo = scorpo - (scorpo) * Val(sc(3)) / 100
        scorpo = scorpo - (scorpo) * Val(sc(4)) / 100
        scorpo = scorpo - (scorpo) * Val(sc(5)) / 100
        scorpo = scorpo - (scorpo) * Val(sc(6)) / 100
        scorpo = scorpo - (scorpo) * Val(sc(7)) / 100
        scorpo = scorpo - (scorpo) * Val(sc(8)) / 100
        scorpo = scorpo - (scorpo) * Val(sc(9)) / 100
        ' The ToString("0.00") round trip rounds only the displayed net price to two decimals.
        prz = prz + scorpo.ToString("0.00")
        'prezzo
        Dim prezzoTot As Decimal
        ' The VAT uses the unrounded discounted price, not prz. With 85.5 and 22: 85.5 +
        ' 18.81 = 104.31.
        prezzoTot = scorpo + scorpo * aliquota / 100
        ' The gross price is rounded to two decimals through the same string round trip.
        prezzoTot = prezzoTot.ToString("0.00")

        Label8.Text = "€ " & prz
        Label51.Text = "€ " & prezzoTot
    End Sub

End Class
