''' <summary>
''' Gives a form two buttons for Super Meat Boy: one removes the save file and one starts the game,
''' each by checking a fixed list of Steam install paths on drives C, D, A, F and E and under
''' Program Files. The handlers share no state, and neither needs the other to have run first.
''' Deletion tries every listed path, while launching starts a separate process for each path where
''' the executable exists, so two installs mean two running copies. The two handlers check their
''' paths in different orders, and only the delete list includes the plain Program Files folder. The
''' Author text handler does nothing.
''' </summary>
Public Class SuperMeatBoyControlStation

    ''' <summary>
    ''' Checks seven locations in a fixed order with independent blocks, so a save at more than one
    ''' location is removed from each of them.
    ''' </summary>
    Private Sub Delete_Click(sender As System.Object, e As System.EventArgs) Handles Delete.Click

        'C
        Try
            ' Dir$ returns an empty string when no file matches, so a missing save is skipped
            ' quietly. Each path has its own Try, so an IOException here, such as a save in use by
            ' the running game, is shown and the remaining paths are still tried. Any other
            ' exception type ends the handler.
            If Dir$("C:\Steam\steamapps\common\super meat boy\UserData\savegame.dat") <> "" Then
                My.Computer.FileSystem.DeleteFile("C:\Steam\steamapps\common\super meat boy\UserData\savegame.dat")
            End If

        Catch ex As System.IO.IOException
            MsgBox(ex.Message)
        End Try

        'D
        Try
            If Dir$("D:\Steam\steamapps\common\super meat boy\UserData\savegame.dat") <> "" Then
                My.Computer.FileSystem.DeleteFile("D:\Steam\steamapps\common\super meat boy\UserData\savegame.dat")
            End If

        Catch ex As System.IO.IOException
            MsgBox(ex.Message)
        End Try

        'A
        Try
            If Dir$("A:\Steam\steamapps\common\super meat boy\UserData\savegame.dat") <> "" Then
                My.Computer.FileSystem.DeleteFile("A:\Steam\steamapps\common\super meat boy\UserData\savegame.dat")
            End If

        Catch ex As System.IO.IOException
            MsgBox(ex.Message)
        End Try

        'F
        Try
            If Dir$("F:\Steam\steamapps\common\super meat boy\UserData\savegame.dat") <> "" Then
                My.Computer.FileSystem.DeleteFile("F:\Steam\steamapps\common\super meat boy\UserData\savegame.dat")
            End If

        Catch ex As System.IO.IOException
            MsgBox(ex.Message)
        End Try

        'E
        Try
            If Dir$("E:\Steam\steamapps\common\super meat boy\UserData\savegame.dat") <> "" Then
                My.Computer.FileSystem.DeleteFile("E:\Steam\steamapps\common\super meat boy\UserData\savegame.dat")
            End If

        Catch ex As System.IO.IOException
            MsgBox(ex.Message)
        End Try

        'x86
        Try
            ' The (x86) and plain Program Files folders are separate entries, so a save under
            ' either folder is found.
            If Dir$("C:\program files (x86)\steam\steamapps\common\super meat boy\UserData\savegame.dat") <> "" Then
                My.Computer.FileSystem.DeleteFile("C:\program files (x86)\steam\steamapps\common\super meat boy\UserData\savegame.dat")
            End If

        Catch ex As System.IO.IOException
            MsgBox(ex.Message)
        End Try
        'C
        Try
            ' This path has no counterpart in Launch_Click, so a game installed only here can have
            ' its save removed but will not be started by the Launch button.
            If Dir$("C:\program files\steam\steamapps\common\super meat boy\UserData\savegame.dat") <> "" Then
                My.Computer.FileSystem.DeleteFile("C:\program files\steam\steamapps\common\super meat boy\UserData\savegame.dat")
            End If

        Catch ex As System.IO.IOException
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Each check is a separate If rather than ElseIf, so every copy found starts, not just the
    ''' first. Nothing here catches exceptions, so a failing Start ends the handler and skips the
    ''' remaining paths.
    ''' </summary>
    Private Sub Launch_Click(sender As System.Object, e As System.EventArgs) Handles Launch.Click

        If My.Computer.FileSystem.FileExists("C:\program files (x86)\steam\steamapps\common\super meat boy\SuperMeatBoy.exe") = True Then
            Dim newProcess As New Process
            ' The working directory is the game's own folder, so files the game opens by relative
            ' path resolve there.
            newProcess.StartInfo.WorkingDirectory = "C:\program files (x86)\steam\steamapps\common\super meat boy"
            ' Only the executable name is given; the process is located through the working
            ' directory set on the line above.
            newProcess.StartInfo.FileName = "SuperMeatBoy.exe"
            ' The Process object is neither kept nor waited on, so the handler goes straight on to
            ' check the next path while the game runs.
            newProcess.Start()
        End If

        'E
        If My.Computer.FileSystem.FileExists("E:\Steam\steamapps\common\super meat boy\SuperMeatBoy.exe") = True Then
            Dim newProcess As New Process
            newProcess.StartInfo.WorkingDirectory = "E:\Steam\steamapps\common\super meat boy"
            newProcess.StartInfo.FileName = "SuperMeatBoy.exe"
            newProcess.Start()
        End If

        'D
        If My.Computer.FileSystem.FileExists("D:\Steam\steamapps\common\super meat boy\SuperMeatBoy.exe") = True Then
            Dim newProcess As New Process
            newProcess.StartInfo.WorkingDirectory = "D:\Steam\steamapps\common\super meat boy"
            newProcess.StartInfo.FileName = "SuperMeatBoy.exe"
            newProcess.Start()
        End If

        'A
        If My.Computer.FileSystem.FileExists("A:\Steam\steamapps\common\super meat boy\SuperMeatBoy.exe") = True Then
            Dim newProcess As New Process
            newProcess.StartInfo.WorkingDirectory = "A:\Steam\steamapps\common\super meat boy"
            newProcess.StartInfo.FileName = "SuperMeatBoy.exe"
            newProcess.Start()
        End If

        'F
        If My.Computer.FileSystem.FileExists("F:\Steam\steamapps\common\super meat boy\SuperMeatBoy.exe") = True Then
            Dim newProcess As New Process
            newProcess.StartInfo.WorkingDirectory = "F:\Steam\steamapps\common\super meat boy"
            newProcess.StartInfo.FileName = "SuperMeatBoy.exe"
            newProcess.Start()
        End If

        'C
        If My.Computer.FileSystem.FileExists("C:\Steam\steamapps\common\super meat boy\SuperMeatBoy.exe") = True Then
            Dim newProcess As New Process
            newProcess.StartInfo.WorkingDirectory = "C:\Steam\steamapps\common\super meat boy"
            newProcess.StartInfo.FileName = "SuperMeatBoy.exe"
            newProcess.Start()
        End If

    End Sub

    ''' <summary>
    ''' Empty handler, so typing in the Author box has no effect.
    ''' </summary>
    Private Sub Author_TextChanged(sender As System.Object, e As System.EventArgs) Handles Author.TextChanged

    End Sub
End Class
