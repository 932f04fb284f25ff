' Run these as the README says: under a display, with MONO_IOMAP=all and PROCESSOR_ARCHITECTURE set.
' The install tests make the stand-in DASYLab folders at the file-system root, where the code looks,
' and remove the ones they made.
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Holds only the top-level root folders that did not exist before a test made them, so Dispose
    ''' deletes just those. A folder that is requested twice is recorded once, because by the second
    ''' call it already exists.
    ''' </summary>
    Private ReadOnly made As New List(Of String)
    Private ReadOnly standIn As Byte() = IO.File.ReadAllBytes(IO.Path.Combine(AppContext.BaseDirectory, "DasyLab.ini"))

    Private Sub Folder(path As String)
        ' Expects a rooted path with forward slashes. For example, "/DASYLab/10.0.0/ger" splits
        ' into {"", "DASYLab", "10.0.0", "ger"}, so top becomes "/DASYLab". The existence check
        ' must come before CreateDirectory, or nothing would ever be recorded.
        Dim top = "/" & path.Split("/"c)(1)
        If Not IO.Directory.Exists(top) Then made.Add(top)
        IO.Directory.CreateDirectory(path)
    End Sub

    Private Function Ini(path As String, content As Byte()) As String
        Folder(IO.Path.GetDirectoryName(path))
        IO.File.WriteAllBytes(path, content)
        Return path
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each top In made
            ' The delete is recursive, so it also removes the ini files and driver copies the
            ' program wrote inside these folders.
            IO.Directory.Delete(top, True)
        Next
    End Sub

    ' Shows the window as the program does, ticks the named check boxes and clicks Install.
    Private Function Install(ParamArray boxes As String()) As FrmMain
        Dim form As New FrmMain()
        form.Show()
        For Each box In boxes
            ' A control name that is not among the form's direct controls gives Nothing here, so
            ' the assignment throws.
            CType(form.Controls(box), CheckBox).Checked = True
        Next
        ' PerformClick runs the install synchronously. By the time it returns, files are written
        ' and marks are set, and any message box it showed has been closed.
        CType(form.Controls("BtnInstall"), Button).PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub StartShowsTheWindowWithNoMark()
        Using form As New FrmMain()
            form.Show()
            Assert.Contains("DasyLab", form.Controls("LblTitle").Text)
            Assert.Contains("DT_DLAB_UX1.DLL", form.Controls("lblNote").Text)
            For Each mark In {"Pb1", "Pb2", "Pb3", "Pb4", "Pb5", "Pb11", "Pb21", "Pb31", "Pb41", "Pb51"}
                Assert.False(form.Controls(mark).Visible, mark)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub InstallRegistersAndCopiesTheDriver()
        ' Version 9's ini has no line ending after its last line.
        Dim unended = Ini("/DASYLab 9.0/DASYLab.ini", standIn.Take(standIn.Length - 2).ToArray())
        Dim inis = {Ini("/DASYLab/10.0.0/ger/DasyLab.ini", standIn), Ini("/DASYLab/10.0.0/eng/DasyLab.ini", standIn)}
        Folder("/DASYLab 10.0")
        Using form = Install("CbDL9", "cbDL10")
            ' The program must rewrite only the DLL2 entry, ending that one line with the platform
            ' newline; the other lines keep CRLF.
            Dim expected = Text.Encoding.ASCII.GetString(standIn).Replace("DLL2=DLAB_UX2.DLL" & vbCrLf, "DLL2=DT_DLAB_UX1.DLL" & Environment.NewLine)
            For Each path In inis
                Assert.Equal(expected, IO.File.ReadAllText(path))
            Next
            Assert.Equal(expected.Remove(expected.Length - 2), IO.File.ReadAllText(unended))
            Assert.True(IO.File.Exists("/DASYLab 9.0/DT_Dlab_ux1.dll"))
            Assert.True(IO.File.Exists("/DASYLab 10.0/DT_Dlab_ux1.dll"))
            ' A successful install shows Pb1 and Pb2, keeps Pb11 and Pb21 hidden, and clears the
            ' ticked boxes.
            Assert.True(form.Controls("Pb1").Visible AndAlso form.Controls("Pb2").Visible)
            Assert.False(form.Controls("Pb11").Visible OrElse form.Controls("Pb21").Visible)
            Assert.False(CType(form.Controls("CbDL9"), CheckBox).Checked OrElse CType(form.Controls("cbDL10"), CheckBox).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub InstallKeepsARegisteredIniFailsWithoutIniAndTellsOfNoFreeSlot()
        ' DLL3 already names the driver, so the program must leave this file byte for byte
        ' unchanged while still showing Pb3.
        Dim registered = Text.Encoding.ASCII.GetBytes(Text.Encoding.ASCII.GetString(standIn).Replace("DLL3=DLAB_UX3.DLL", "DLL3=DT_DLAB_UX1.DLL"))
        Dim ini11 = Ini("/DASYLab/11.0.0/eng/DasyLab.ini", registered)
        ' A version 12 folder with no ini under it is expected to end in Pb41 and no driver copy.
        Folder("/DASYLab 12.0")
        ' Replacing every "=DLAB_UX" leaves no free slot, so the install must tell of it, show
        ' Pb51 and leave the file unchanged.
        Dim full = Text.Encoding.ASCII.GetBytes(Text.Encoding.ASCII.GetString(standIn).Replace("=DLAB_UX", "=OTHER"))
        Dim ini13 = Ini("/DASYLab/13.0.0/eng/DasyLab.ini", full)
        ' The message box is modal: this timer ticks inside its loop, notes its caption and closes it.
        Dim noted As String = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms
                        ' Closes the first open form that is not FrmMain. If several boxes appear,
                        ' noted keeps the last caption.
                        If TypeOf open IsNot FrmMain Then
                            noted = open.Text
                            open.Close()
                            Exit For
                        End If
                    Next
                End Sub
            ' The timer has to start before Install, because the click blocks until every box is
            ' closed.
            timer.Start()
            Using form = Install("cbDL11", "cbDL12", "cbDL13")
                Assert.Equal(registered, IO.File.ReadAllBytes(ini11))
                Assert.True(form.Controls("Pb3").Visible)
                Assert.True(form.Controls("Pb41").Visible)
                Assert.False(IO.File.Exists("/DASYLab 12.0/DT_Dlab_ux1.dll"))
                Assert.Equal("Information", noted)
                Assert.True(form.Controls("Pb51").Visible)
                Assert.Equal(full, IO.File.ReadAllBytes(ini13))
            End Using
        End Using
    End Sub
End Class
