Imports System.IO
Imports Reg = Selnerel.Registry

''' <summary>A new install folder, and the Windows shell folders the installer reads, for each test.</summary>
Public MustInherit Class Scratch
    ''' <summary>
    ''' xUnit builds a new test-class instance for each test, so each test gets its own random
    ''' folder under the temp path. Nothing here deletes it afterwards.
    ''' </summary>
    Protected ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
    Protected Const Shell As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders"
    Protected Const Uninstall As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel"
    Protected Const Settings As String = "Software\Selnerel\Selnerel"

    ''' <summary>
    ''' Startup is created here, but Programs is left for the installer to create.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Dir & "/Startup")
        ' The machine-wide Programs and Startup shell folders are pointed into Dir, so any
        ' shortcuts the installer makes there land inside the scratch folder.
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Shell, "Common Programs", "REG_SZ", Dir & "/Programs")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Shell, "Common Startup", "REG_SZ", Dir & "/Startup")
    End Sub
End Class
