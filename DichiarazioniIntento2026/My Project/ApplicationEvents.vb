Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Opens the archive in the folder named by the setting CartellaDtb (in the program's .config
        ''' file: a full path, or a folder under the program's folder), creating it from the shipped
        ''' schema when it does not exist yet.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            On Error GoTo errori

            ApriArchivio(IO.Path.Combine(Application.Info.DirectoryPath, Configuration.ConfigurationManager.AppSettings("CartellaDtb")))

            Exit Sub
errori:
            GestioneERRORE(Err.Number, Err.Description, "Apertura archivio", False)
            e.Cancel = True
        End Sub

    End Class

End Namespace
