Imports Forms = Selnerel.My.MyProject

''' <summary>
''' Example: the part the tune-up program (not in this code) plays with the installer's two
''' dialogs. Run from the install folder, it opens the start-up manager with its list loaded and
''' the custom-tuning dialog; closing the latter ends it.
''' </summary>
Module TuneDialogs
    Sub Main()
        Forms.Forms.Installer.installPath = Selnerel.Common.isInstalled(False, False)
        Forms.Forms.Form_Startup.setStartUpList()
        Forms.Forms.Form_Startup.Show()
        Application.Run(Forms.Forms.Form_Custom)
    End Sub
End Module
