' Fills an About dialog from the assembly's application info when the form loads, closes it on OK,
' and starts the site address through Process.Start when the link label is clicked. Any exception
' from that start is caught and dropped, so the dialog stays open.
Imports System.IO

Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' Without a title, the assembly name minus its extension is used instead.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        ' The company label is always blanked rather than filled from application info.
        Me.LabelCompanyName.Text = ""
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(sender As System.Object, e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub TextBoxDescription_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxDescription.TextChanged

    End Sub

    Private Sub lnkVisitWebSite_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVisitWebSite.LinkClicked
        Try
            Process.Start("http://boardgame-project.example/")
        Catch
            ' Do nothing
        End Try
    End Sub
End Class
