''' <summary>
''' Checks that FrmMain's startup shows FrmUpdate, with both versions, only when system_version
''' differs from the running file's version.
''' </summary>
Public Class MainTests
    <Fact>
    Sub Update_is_offered_for_a_newer_version_only()
        ' Queued before start, because FrmMain's Load shows the dialog modally and waits until it
        ' is answered.
        Dim seen = answer("Close")
        start("9.9.9.9")
        Assert.Equal({"Update"}, seen)
        Assert.Equal("Old Version : " & running_version, Forms.FrmUpdate.ol.Text)
        Assert.Equal("New Version : 9.9.9.9", Forms.FrmUpdate.nl.Text)
        Assert.True(Forms.FrmMain.Visible)

        seen = answer("Close")
        start()
        Assert.Empty(seen)
    End Sub
End Class
