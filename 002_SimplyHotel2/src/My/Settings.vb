Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono saves a setting still at its default as an empty value, which loads back as ""
        ' (AusgabeMedium "Drucker") or 01.01.0001 (LetzteDatensicherung); assigning each value
        ' before saving writes it out.
        Protected Overrides Sub OnSettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs)
            For Each Wert As System.Configuration.SettingsPropertyValue In PropertyValues
                Wert.PropertyValue = Wert.PropertyValue
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub
    End Class
End Namespace
