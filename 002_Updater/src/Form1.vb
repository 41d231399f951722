''' <summary>
''' Checks for and installs updates from a single button by calling the updater in order:
''' connectivity check, version check, download, then run. Between calls it reads the updater's
''' updateavailable and downloadsuccess flags and reports each outcome on the button text.
''' </summary>
Public Class Form1
    Public updater As New UpdateVB.UpdateVB

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Text = "Checking For Updates...."
        Button1.Enabled = False
        updater.checkinternet()
        ' Passes the URL of the published version file and this build's version string, then reads
        ' the outcome from updateavailable.
        updater.checkversion("https://updates.example/HTML%20Editor%2B%20update/version.txt", "2.1.0.0")
        If updater.updateavailable = True Then
            Button1.Text = "Downloading Update"
            Button1.Enabled = False
            MessageBox.Show("Update package is found. We will now download the update for you in the background, The updater might becaome unresponsive until the download is complete.", "Update Package found")
            updater.downloadupdate("https://updates.example/HTML%20Editor%2B%20update/setup.exe")
            If updater.downloadsuccess = True Then
                updater.runupdate()
                ' After launching the downloaded setup, End closes the whole application.
                Button1.Hide()
                End

            Else
                ' The button is disabled in every outcome, so the check cannot be repeated without
                ' reopening the form.
                Button1.Text = "Error"
                Button1.Enabled = False
                MsgBox("Download Failed due to an unknown error. Please make sure you are conncected to the internet and try again. ")
            End If

        Else
            Button1.Text = "No Updates Found"
            Button1.Enabled = False
        End If
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
