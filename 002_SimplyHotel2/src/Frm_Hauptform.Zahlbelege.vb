Partial Public Class Frm_Hauptform

    ''' <summary>Zahlbelege: Frm_Zahlung in its cash mode, without a booking.</summary>
    Private Sub ZahlbelegeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZahlbelegeToolStripMenuItem.Click
        AktuelleReservierungInBearbeitung = ""
        LadeZahlungen("", 0)
        Zahlbelegdrucken = True
        Frm_Zahlung.ShowDialog()
    End Sub

End Class
