' Run these as the README says: under a display, with MONO_IOMAP=all and PROCESSOR_ARCHITECTURE set.
Public Class FrmMainTests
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
End Class
