Imports System.IO
Imports Xunit
Imports Forms = Selnerel.My.MyProject
Imports Reg = Selnerel.Registry

''' <summary>The start-up manager and the custom-tuning dialog, as the tune-up program opens them.</summary>
Public Class DialogTests
    Inherits Scratch

    ''' <summary>
    ''' Windows Run key; the constructor puts iTunesHelper under it in HKEY_LOCAL_MACHINE and MyTool
    ''' in HKEY_CURRENT_USER.
    ''' </summary>
    Private Const Run As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    ''' <summary>
    ''' Unticked entries are parked here, each as a subkey named after the entry with an "hkey"
    ''' value such as "HKLM"; ticking the entry again deletes that subkey.
    ''' </summary>
    Private Const Parked As String = "Software\Microsoft\Shared Tools\MSConfig\startupreg"

    ''' <summary>
    ''' Each test starts from a new start-up form, startup.conf in Dir, two empty dummy executables,
    ''' and exactly these two Run entries, whatever an earlier run left behind.
    ''' </summary>
    Public Sub New()
        ' Setting the default instance to Nothing makes the next access build a new form, so rows
        ' from an earlier test do not carry over.
        Forms.Forms.Form_Startup = Nothing
        Forms.Forms.Installer.installPath = Dir
        ' startup.conf supplies the notes that the list shows; ListShowsRunEntriesWithTheirNotes
        ' deletes it to check the list without them.
        Selnerel.Common.updateFile(Dir, "startup.conf")
        For Each name As String In {"iTunesHelper", "MyTool"}
            File.WriteAllText(Dir & "/" & name & ".exe", "")
            Try
                Reg.DeleteKey("HKEY_LOCAL_MACHINE", Parked, name) ' left by an earlier test
            Catch ex As Exception
            End Try
        Next
        For Each hive As String In {"HKEY_LOCAL_MACHINE", "HKEY_CURRENT_USER"}
            ' GetSubValueNames gives Nothing for a missing key, hence the empty array; names are
            ' compared in lower case so an entry left in any case is removed.
            For Each name As String In If(Reg.GetSubValueNames(hive, Run), {}).Where(Function(n) n.ToLower() = "ituneshelper" Or n.ToLower() = "mytool")
                Reg.DeleteValue(hive, Run, name)
            Next
        Next
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Run, "iTunesHelper", "REG_SZ", Dir & "\iTunesHelper.exe")
        Reg.WriteKey("HKEY_CURRENT_USER", Run, "MyTool", "REG_SZ", Dir & "\MyTool.exe")
    End Sub

    Private Function Row(name As String) As DataGridViewRow
        Return Forms.Forms.Form_Startup.StartUpList.Rows.Cast(Of DataGridViewRow).SingleOrDefault(Function(r) String.Equals(CStr(r.Cells(9).Value), name, StringComparison.OrdinalIgnoreCase)) ' Mono keeps key names in lower case
    End Function

    ''' <summary>A Run value, its name matched in any case: Mono gives back parked names in lower case.</summary>
    Private Function RunValue(hive As String, name As String) As String
        Dim found = Reg.GetSubValueNames(hive, Run).FirstOrDefault(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
        Return If(found Is Nothing, "N/F", Reg.ReadKey(hive, Run, found))
    End Function

    ''' <summary>Whether the grid draws the entry's 有効無効 box ticked: a tick darkens the box's middle.</summary>
    Private Function Ticked(name As String) As Boolean
        Dim grid = Forms.Forms.Form_Startup.StartUpList
        Dim box = grid.GetCellDisplayRectangle(0, Row(name).Index, False)
        Using shot As New Bitmap(grid.Width, grid.Height)
            grid.DrawToBitmap(shot, New Rectangle(Point.Empty, grid.Size))
            Dim dark As Integer = 0
            ' Samples the 7 by 7 pixels around the box centre (centre −3 to +3 each way, 49 in
            ' all); more than 5 with brightness under 0.5 count as a tick.
            For x As Integer = box.X + box.Width \ 2 - 3 To box.X + box.Width \ 2 + 3
                For y As Integer = box.Y + box.Height \ 2 - 3 To box.Y + box.Height \ 2 + 3
                    If shot.GetPixel(x, y).GetBrightness() < 0.5 Then dark += 1
                Next
            Next
            Return dark > 5
        End Using
    End Function

    ''' <summary>One click on the entry's 有効無効 box, as the mouse gives it to the grid, then 適用.</summary>
    Private Sub Apply(name As String)
        Dim grid = Forms.Forms.Form_Startup.StartUpList
        ' GetCellDisplayRectangle gives grid client coordinates, the same ones the mouse events
        ' take, so the click lands on the box centre.
        Dim box = grid.GetCellDisplayRectangle(0, Row(name).Index, False)
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, box.X + box.Width \ 2, box.Y + box.Height \ 2, 0)
        ' The protected OnMouseDown, OnMouseClick and OnMouseUp are invoked by reflection in the
        ' order a real click raises them, so the grid toggles the box through its own click
        ' handling.
        For Each handler As String In {"OnMouseDown", "OnMouseClick", "OnMouseUp"}
            GetType(DataGridView).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {click})
        Next
        ' StartFix2 is the 適用 button, which writes the ticks to the registry.
        Forms.Forms.Form_Startup.StartFix2.PerformClick()
    End Sub

    <Fact>
    Public Sub ListShowsRunEntriesWithTheirNotes()
        ' Cell 0 holds the tick as text, 4 the note, 8 the hive letter (L for HKEY_LOCAL_MACHINE,
        ' C for HKEY_CURRENT_USER); cell 1 is False for iTunesHelper only while startup.conf
        ' exists.
        Forms.Forms.Form_Startup.setStartUpList()
        Assert.Equal("True", Row("iTunesHelper").Cells(0).Value)
        Assert.Equal(False, Row("iTunesHelper").Cells(1).Value)
        Assert.Equal("起動が速くなります", Row("iTunesHelper").Cells(4).Value)
        Assert.Equal("L", Row("iTunesHelper").Cells(8).Value)
        Assert.Equal(True, Row("MyTool").Cells(1).Value)
        Assert.Equal("C", Row("MyTool").Cells(8).Value)
        File.Delete(Dir & "/startup.conf") ' without notes, every entry is still listed
        Forms.Forms.Form_Startup.setStartUpList()
        Assert.Equal(True, Row("iTunesHelper").Cells(1).Value)
        Assert.NotNull(Row("MyTool"))
    End Sub

    <Fact>
    Public Sub UntickingParksAnEntryAndTickingBringsItBack()
        Forms.Forms.Form_Startup.setStartUpList()
        ' The form is shown so the grid lays out its cells; GetCellDisplayRectangle gives an empty
        ' rectangle for cells not displayed.
        Forms.Forms.Form_Startup.Show()
        Apply("iTunesHelper")
        Apply("MyTool")
        ' After one click each, both entries are gone from Run, and the HKEY_LOCAL_MACHINE one is
        ' parked with its hive recorded.
        Assert.Equal("N/F", RunValue("HKEY_LOCAL_MACHINE", "iTunesHelper"))
        Assert.Equal("N/F", RunValue("HKEY_CURRENT_USER", "MyTool"))
        Assert.Equal("HKLM", Reg.ReadKey("HKEY_LOCAL_MACHINE", Parked & "\iTunesHelper", "hkey"))
        Assert.False(Ticked("iTunesHelper"))

        ' A second click restores the original paths in Run and deletes the parked subkey, so
        ' GetSubKeyNames returns Nothing.
        Apply("iTunesHelper")
        Apply("MyTool")
        Assert.Equal(Dir & "\iTunesHelper.exe", RunValue("HKEY_LOCAL_MACHINE", "iTunesHelper"))
        Assert.Equal(Dir & "\MyTool.exe", RunValue("HKEY_CURRENT_USER", "MyTool"))
        Assert.Null(Reg.GetSubKeyNames("HKEY_LOCAL_MACHINE", Parked & "\iTunesHelper"))
        Assert.True(Ticked("iTunesHelper"))
        ' Dropped so that the next test builds a new form.
        Forms.Forms.Form_Startup = Nothing
    End Sub

    <Fact>
    Public Sub CustomSubmitWritesFlagsAndAsksServices()
        Using New Dialogs()
            Dim custom = Forms.Forms.Form_Custom
            custom.Show()
            For Each box As CheckBox In {custom.CheckTune, custom.CheckReg, custom.CheckiTune, custom.CheckQuick, custom.CheckReal, custom.CheckWMP, custom.CheckMnt}
                ' Ticks only CheckReg, CheckiTune and CheckWMP and clears the other four, so both
                ' the "1" and the "0" flags can be checked.
                box.Checked = box Is custom.CheckReg Or box Is custom.CheckiTune Or box Is custom.CheckWMP
            Next
            custom.Submit.PerformClick()
            Assert.Equal("1", Reg.ReadKey("HKEY_LOCAL_MACHINE", Settings, "Reg"))
            Assert.Equal("0", Reg.ReadKey("HKEY_LOCAL_MACHINE", Settings, "Tune"))
            Assert.Equal("1", Reg.ReadKey("HKEY_LOCAL_MACHINE", Settings, "iTunes"))
            Assert.Equal("N/F", RunValue("HKEY_LOCAL_MACHINE", "iTunesHelper"))
            ' Services keeps each service queried by caption, with the start mode and state that
            ' the calls left it in.
            Dim services = Selnerel.SWbemLocator.Services
            ' Ticking iTunes disables the Bonjour service; ticking WMP stops the network sharing
            ' service and sets WMDM PMSP Service to Manual.
            Assert.Equal("Disabled", services("Bonjour サービス").StartMode)
            Assert.Equal("Stopped", services("Windows Media Player Network Sharing Service").State)
            Assert.Equal("Manual", services("WMDM PMSP Service").StartMode)
        End Using
    End Sub

End Class
