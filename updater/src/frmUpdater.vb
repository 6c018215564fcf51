''' <summary>
''' Checks for a newer release while loading and applies it. It downloads version.txt into the temp
''' folder and compares it with old-version.txt there. After a Yes, a rise in the major or minor
''' number downloads and starts html-setup.exe; otherwise it downloads files.txt and fetches each
''' listed file into the application folder. A listed editor or updater arrives as a .new file and,
''' once every download is done, is renamed into place with the current copy kept as .old, and the
''' editor is started. Every outcome ends the process through End, after a message box on an error.
''' </summary>
Public Class frmUpdater

    Private Sub frmUpdater_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    ''' <summary>
    ''' The whole check runs while the form loads, and End in the Finally block ends the process
    ''' before the form is shown.
    ''' </summary>
    Private Sub frmUpdater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim newversion As Version
        Dim oldversion As Version

        Try
            Dim downloadurl As String = "http://updates.example/Products/HTML%20Easy%20Edit/"
            Dim apppath As String = System.Windows.Forms.Application.StartupPath

            ' DownloadFile does not overwrite by default and throws if the target exists, so each
            ' download here is preceded by deleting the old copy.
            If My.Computer.FileSystem.FileExists((GetTempPath.TempPath.ToString + "version.txt")) = True Then
                My.Computer.FileSystem.DeleteFile((GetTempPath.TempPath.ToString + "version.txt"))
            End If
            My.Computer.Network.DownloadFile((downloadurl + "version.txt"), (GetTempPath.TempPath.ToString + "version.txt"))

            Dim newversionstring As String = My.Computer.FileSystem.ReadAllText((GetTempPath.TempPath.ToString + "version.txt"))
            ' A missing old-version.txt throws here, and the catch below shows the error.
            Dim oldversionstring As String = My.Computer.FileSystem.ReadAllText((GetTempPath.TempPath.ToString + "old-version.txt"))

            ' System.Version needs two to four dot-separated numbers; anything else throws.
            newversion = New System.Version(newversionstring)
            oldversion = New System.Version(oldversionstring)

            If newversion > oldversion Then
                If MsgBox(("Update from version " + (oldversion.ToString + (" to version " + (newversion.ToString + " is available. Do you wish to proceed?")))), (MsgBoxStyle.Information + MsgBoxStyle.YesNo), "HTML Easy Edit") = MsgBoxResult.Yes Then
                    If (newversion.Major > oldversion.Major) Then
                        'We have a major update!
                        If My.Computer.FileSystem.FileExists((apppath + "\html-setup.exe")) = True Then
                            My.Computer.FileSystem.DeleteFile((apppath + "\html-setup.exe"))
                        End If
                        My.Computer.Network.DownloadFile((downloadurl + "html-setup.exe"), (apppath + "\html-setup.exe"))
                        System.Diagnostics.Process.Start((apppath + "\html-setup.exe"))
                        System.Windows.Forms.Application.Exit()
                    ElseIf (newversion.Minor > oldversion.Minor) Then
                        'we have a minor update!
                        If My.Computer.FileSystem.FileExists((apppath + "\html-setup.exe")) = True Then
                            My.Computer.FileSystem.DeleteFile((apppath + "\html-setup.exe"))
                        End If
                        My.Computer.Network.DownloadFile((downloadurl + "html-setup.exe"), (apppath + "\html-setup.exe"))
                        System.Diagnostics.Process.Start((apppath + "\html-setup.exe"))
                    Else
                        If My.Computer.FileSystem.FileExists((GetTempPath.TempPath.ToString + "files.txt")) = True Then
                            My.Computer.FileSystem.DeleteFile((GetTempPath.TempPath.ToString + "files.txt"))
                        End If

                        My.Computer.Network.DownloadFile((downloadurl + "files.txt"), (GetTempPath.TempPath.ToString + "files.txt"))
                        ' A multiline TextBox splits the list into lines. An empty line, such as
                        ' one after a trailing break, is skipped below.
                        Dim downloadedfiles As New TextBox
                        downloadedfiles.Multiline = True
                        downloadedfiles.Text = My.Computer.FileSystem.ReadAllText((GetTempPath.TempPath.ToString + "files.txt"))

                        Dim filename As String = ""
                        Dim selfname As String = "HTML Easy Edit.exe"
                        Dim selffullpath As String = (apppath + ("\" + selfname))
                        ' appname is the running updater's own file name, taken from its
                        ' executable path.
                        Dim appname As String = IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath)
                        Dim appfullpath As String = (apppath + ("\" + appname))
                        ' The swap and the restart wait until every listed file is down.
                        Dim restart As Boolean = False

                        ' With apppath /opt/app, the entry ../x resolves to /opt/x and is skipped,
                        ' and the separator added to the prefix keeps /opt/app2/x out too.
                        ' Backslashes become the platform separator first, so ..\x is caught as
                        ' well.
                        For Each filename In downloadedfiles.Lines
                            ' An empty line, or an entry that would land outside the application folder, is skipped.
                            If filename = "" OrElse Not IO.Path.GetFullPath((apppath + ("\" + filename)).Replace("\"c, IO.Path.DirectorySeparatorChar)).StartsWith(IO.Path.GetFullPath(apppath) + IO.Path.DirectorySeparatorChar) Then Continue For
                            ' A listed setup program is downloaded and started at once and does
                            ' not count towards the restart.
                            If filename = "html-setup.exe" Then
                                If My.Computer.FileSystem.FileExists((apppath + ("\" + filename))) = True Then
                                    My.Computer.FileSystem.DeleteFile((apppath + ("\" + filename)))
                                End If
                                My.Computer.Network.DownloadFile((downloadurl + filename), (apppath + ("\" + filename)))
                                System.Diagnostics.Process.Start((apppath + ("\" + filename)))
                            Else
                                ' The editor and the updater are downloaded beside themselves as
                                ' .new files and only swapped after the loop.
                                If filename = selfname Then
                                    If My.Computer.FileSystem.FileExists((apppath + ("\" + (filename + ".new")))) = True Then
                                        My.Computer.FileSystem.DeleteFile((apppath + ("\" + (filename + ".new"))))
                                    End If
                                    My.Computer.Network.DownloadFile((downloadurl + filename), (apppath + ("\" + (filename + ".new"))))
                                Else
                                    If filename = appname Then
                                        If My.Computer.FileSystem.FileExists((apppath + ("\" + (filename + ".new")))) = True Then
                                            My.Computer.FileSystem.DeleteFile((apppath + ("\" + (filename + ".new"))))
                                        End If
                                        My.Computer.Network.DownloadFile((downloadurl + filename), (apppath + ("\" + (filename + ".new"))))
                                    Else
                                        ' Any other file is replaced in place.
                                        If My.Computer.FileSystem.FileExists((apppath + ("\" + filename))) = True Then
                                            My.Computer.FileSystem.DeleteFile((apppath + ("\" + filename)))
                                        End If
                                        My.Computer.Network.DownloadFile((downloadurl + filename), (apppath + ("\" + filename)))
                                    End If
                                End If
                                restart = True
                            End If
                        Next
                        If restart = True Then
                            MsgBox("Download successful! Application is now restarting.", MsgBoxStyle.Information, "HTML Easy Edit")

                            ' RenameFile fails if the target name is taken, so .old files from an
                            ' earlier update are removed first.
                            If My.Computer.FileSystem.FileExists((selffullpath + ".old")) = True Then
                                My.Computer.FileSystem.DeleteFile((selffullpath + ".old"))
                            End If
                            If My.Computer.FileSystem.FileExists((appfullpath + ".old")) = True Then
                                My.Computer.FileSystem.DeleteFile((appfullpath + ".old"))
                            End If
                            ' A program is swapped only when the list named it, so its .new file is down.
                            If downloadedfiles.Lines.Contains(selfname) Then
                                ' RenameFile takes just the new name: the current program becomes
                                ' .old and the .new download takes its name.
                                My.Computer.FileSystem.RenameFile(selffullpath, selfname + ".old")
                                My.Computer.FileSystem.RenameFile((apppath + ("\" + (selfname + ".new"))), selfname)
                            End If
                            If downloadedfiles.Lines.Contains(appname) Then
                                My.Computer.FileSystem.RenameFile(appfullpath, (appname + ".old"))
                                My.Computer.FileSystem.RenameFile((apppath + ("\" + (appname + ".new"))), appname)
                            End If
                            ' The editor is started whether or not it was swapped, as long as some
                            ' non-setup file was downloaded.
                            System.Diagnostics.Process.Start((apppath + "\HTML Easy Edit.exe"))
                        End If
                    End If
                Else

                End If
                ' Reached after Yes or No; End in Finally ends the process in any case.
                Application.Exit()


            Else
                ' Also shown when both versions are equal.
                MsgBox("No new updates are available.", MsgBoxStyle.Information, "HTML Easy Edit")
            End If
        Catch Except As Exception
            ' Failed downloads, a missing version file or an unreadable version all end here and
            ' are shown before End.
            MsgBox(Except.Message, MsgBoxStyle.Critical, "HTML Easy Edit")
        Finally
            End
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
