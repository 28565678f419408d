''' <summary>
''' Each test starts the program as it starts itself, in a new temporary current directory: under Mono
''' a Windows path such as D:\Steam\...\savegame.dat names one file there. Run one after another.
''' </summary>
Public Class ControlStationTests

    Private Const X86 As String = "C:\program files (x86)\steam\steamapps\common\super meat boy"
    Private Const SteamC As String = "C:\Steam\steamapps\common\super meat boy"
    Private Const SteamD As String = "D:\Steam\steamapps\common\super meat boy"
    Private Const SteamE As String = "E:\Steam\steamapps\common\super meat boy"
    Private Const Unlisted As String = "G:\Steam\steamapps\common\super meat boy"

    <Fact>
    Public Sub Start_OpensTheControlStationAsMainWindow()
        WithMainWindow(
            Sub(station)
                Assert.True(station.Visible)
                Assert.Equal("Delete and Launch", station.Text)
                Assert.Equal("Delete Save", station.Delete.Text)
                Assert.Equal("Launch SMB", station.Launch.Text)
                Assert.Equal("by Sam Example", station.Author.Text)
                Assert.NotNull(station.BackgroundImage)
                Assert.NotNull(station.Icon)
                Assert.NotNull(station.MeatBoyNotification.Icon)
                Assert.True(station.MeatBoyNotification.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteSave_RemovesTheSaveFromEveryListedFolderAndLeavesOtherFiles()
        NewCurrentDirectory()
        Dim saves = {SteamC, SteamD, X86}.Select(Function(folder) folder & "\UserData\savegame.dat").ToArray()
        Dim others = {Unlisted & "\UserData\savegame.dat", SteamC & "\UserData\settings.dat"}
        For Each name In saves.Concat(others)
            File.WriteAllText(name, "save")
        Next

        WithMainWindow(Sub(station) station.Delete.PerformClick())

        Assert.All(saves, Sub(name) Assert.False(File.Exists(name)))
        Assert.All(others, Sub(name) Assert.True(File.Exists(name)))
    End Sub

    <Fact>
    Public Sub LaunchSmb_StartsOneCopyInEachListedFolderThatHoldsTheGame()
        Dim records = LayOutInstallFolders({X86, SteamE}, {SteamD})

        WithMainWindow(Sub(station) station.Launch.PerformClick())

        Dim deadline = Date.Now.AddSeconds(30)
        Do Until records.Take(2).All(Function(record) ReadRecord(record) <> "") OrElse Date.Now > deadline
            Thread.Sleep(100)
        Loop
        For Each record In records.Take(2)
            Assert.Equal(Path.GetDirectoryName(record) & vbLf, ReadRecord(record))
        Next
        Assert.False(File.Exists(records(2)))
    End Sub

    <Fact>
    Public Sub NothingInTheListedFolders_ClicksChangeNothingAndRaiseNothing()
        Dim records = LayOutInstallFolders({Unlisted}, {X86, SteamC, SteamD, SteamE})
        Dim otherSave = Unlisted & "\UserData\savegame.dat"
        File.WriteAllText(otherSave, "save")

        WithMainWindow(
            Sub(station)
                station.Delete.PerformClick()
                station.Launch.PerformClick()
            End Sub)

        Thread.Sleep(2000)
        Assert.True(File.Exists(otherSave))
        Assert.All(records, Sub(record) Assert.False(File.Exists(record)))
    End Sub

    ''' <summary>
    ''' Starts the program through its entry point (My.MyApplication) on a thread of its own, hands its
    ''' main window to act once the window is up, then closes it, which ends the program.
    ''' </summary>
    Private Shared Sub WithMainWindow(act As Action(Of SuperMeatBoyControlStation))
        Dim failure As Exception = Nothing
        Dim program As New Thread(
            Sub()
                Dim onIdle As EventHandler = Nothing
                onIdle = Sub()
                             RemoveHandler Application.Idle, onIdle
                             Dim window = Application.OpenForms(0)
                             Try
                                 act(DirectCast(window, SuperMeatBoyControlStation))
                             Catch ex As Exception
                                 failure = ex
                             End Try
                             window.Close()
                         End Sub
                AddHandler Application.Idle, onIdle
                Try
                    GetType(SuperMeatBoyControlStation).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        program.SetApartmentState(ApartmentState.STA)
        program.Start()
        Assert.True(program.Join(60000), "the program did not end")
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>
    ''' In a new current directory, lays out each install folder as Mono's Launch needs it: the folder
    ''' as a real directory, and for the first ones the game under its whole Windows path. Returns the
    ''' path of the record that the game's stand-in would write in each folder, in the order given.
    ''' </summary>
    Private Shared Function LayOutInstallFolders(withGame As String(), withoutGame As String()) As String()
        Dim current = NewCurrentDirectory()
        For Each folder In withGame
            File.WriteAllText(folder & "\SuperMeatBoy.exe", "")
        Next
        Return withGame.Concat(withoutGame).Select(
            Function(folder) Path.Combine(Directory.CreateDirectory(Path.Combine(current, folder.Replace("\", "/"))).FullName, "launches.log")).ToArray()
    End Function

    Private Shared Function NewCurrentDirectory() As String
        Dim current = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Environment.CurrentDirectory = current
        Return current
    End Function

    Private Shared Function ReadRecord(record As String) As String
        Return If(File.Exists(record), File.ReadAllText(record), "")
    End Function
End Class
