Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The form is the My.Forms default instance, read again each time xUnit builds this class for
    ''' a test; the constructor shows it and Dispose closes it, so each test begins with a shown
    ''' window.
    ''' </summary>
    Private ReadOnly updater As Global.Updater.Form1 = Global.Updater.My.MyProject.Forms.Form1

    Public Sub New()
        updater.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        updater.Close()
    End Sub

    <Fact>
    Public Sub StartShowsTheUpdatersWindow()
        Assert.Equal("HTML Editor+ Updater - Beta", updater.Text)
        Assert.Equal("Check for Updates", updater.Button1.Text)
    End Sub

    <Fact>
    Public Sub SameVersionOnTheServerFindsNoUpdates()
        Using New UpdateServer("2.1.0.0")
            ' The server lives only for the click; the assertions after End Using rely on the
            ' click handler having finished its check before the server is disposed.
            updater.Button1.PerformClick()
        End Using
        Assert.Equal("No Updates Found", updater.Button1.Text)
        Assert.False(updater.Button1.Enabled)
    End Sub

    <Fact>
    Public Sub NewerVersionWithoutSetupEndsInError()
        Dim messages As New List(Of String)
        ' The message boxes block inside the click handler, so a WinForms timer, ticking through
        ' the modal dialog's message loop, answers them.
        Dim timer As New Timer With {.Interval = 100}
        ' Mono draws a message box's text itself; its form keeps it in the field msgbox_text.
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms
                    ' DialogResult None skips a box already answered but not yet closed, so a
                    ' quick second tick cannot record it twice.
                    If dialog.Modal AndAlso dialog.DialogResult = DialogResult.None Then
                        messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                        dialog.DialogResult = DialogResult.OK
                        ' One dialog is answered per tick; a later box is caught on a following
                        ' tick.
                        Return
                    End If
                Next
            End Sub
        timer.Start()
        Using New UpdateServer("2.2.0.0")
            updater.Button1.PerformClick()
        End Using
        timer.Dispose()
        ' Two boxes are expected: the package notice, then the failed download, because the server
        ' answers every path but the version file with 404.
        Assert.Equal(2, messages.Count)
        Assert.StartsWith("Update package is found.", messages(0))
        Assert.StartsWith("Download Failed", messages(1))
        Assert.Equal("Error", updater.Button1.Text)
    End Sub
End Class
