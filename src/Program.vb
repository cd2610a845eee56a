''' <summary>
''' The start: loads the settings, the library and the Open With actions, then runs the main window.
''' </summary>
Module Program

    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        AppSettings.LoadSettings()
        Dim mainForm As ScoopTheWeb.frmMain = My.Forms.frmMain
        mainForm.library.Load()
        mainForm.Actions.LoadActions("Actions.xml")
        Application.Run(mainForm)
    End Sub

End Module
