Namespace My

    Partial Friend NotInheritable Class MySettings

        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            ' Mono saves a setting that still holds its default as an empty value, and a String
            ' setting reads that back as "". Assigning the list marks it changed, so its text is
            ' written out.
            Me.書式リスト = Me.書式リスト
        End Sub

    End Class
End Namespace
