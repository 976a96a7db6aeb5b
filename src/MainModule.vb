' Entry point: when the English setting is on, the UI culture is switched before the main form is
' created, so its resources load in English.
Imports System.Windows.Forms
Imports System.Globalization
Imports System.Threading

Module MainModule

    <STAThread>
    Sub Main()

        If My.Settings.English Then 英語化()
        Dim form = New Form計算メモ
        Application.Run(form)

    End Sub

    Private Sub 英語化()
        Try
            Dim culture As New CultureInfo("en")
            Thread.CurrentThread.CurrentUICulture = culture
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Module
