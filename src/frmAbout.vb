''' <summary>
''' Three event handlers: the close button shuts the dialog, and each link label passes its fixed
''' target to the system shell through Process.Start.
''' </summary>
Public Class frmAbout

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub lblLinkToForum_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkToForum.LinkClicked
        ' Nothing here catches a failure, so an exception from Process.Start reaches the caller if
        ' the shell cannot open this target.
        System.Diagnostics.Process.Start("www.caltania.example/forum")
    End Sub

    Private Sub lblTechMailTo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTechMailTo.LinkClicked
        System.Diagnostics.Process.Start("mailto:TechHelp-ELVELIA@Caltania.example")
    End Sub
End Class
