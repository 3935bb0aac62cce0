Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' frmOptions as a caller would show it: Mainform set to a new Form1, then shown.
''' </summary>
Public Class frmOptionsTests
    Implements IDisposable

    ''' <summary>
    ''' This is the shared default settings instance, reset in the constructor and in Dispose, so
    ''' values saved by one test cannot reach the next.
    ''' </summary>
    Private ReadOnly Settings As tenEcmCsvLogger.My.MySettings = tenEcmCsvLogger.My.MySettings.Default
    Private ReadOnly Options As New tenEcmCsvLogger.frmOptions

    Public Sub New()
        Settings.Reset()
        Options.Mainform = New tenEcmCsvLogger.Form1
        ' One entry in the interface box lets a test select index 0 and expect "lo" to be saved.
        Options.cboNetworkInterfaces.Items.Add("lo")
        Options.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Leaves DebugOn and the rest at their defaults for the tests that follow.
        Settings.Reset()
        Options.Dispose()
    End Sub

    ''' <summary>Clicks the button, answers any message box it shows, and returns that box's title.</summary>
    Private Function ClickAndAnswer(ByVal button As Button) As String
        Dim title As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, including inside the modal loop of a
        ' message box the click opens, so its handler can close that box.
        Using answer As New Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms
                                            ' The options dialog itself is skipped; the first
                                            ' other visible form is taken as the box, and its
                                            ' title is recorded.
                                            If f IsNot Options AndAlso f.Visible Then
                                                title = f.Text
                                                f.Close()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            answer.Start()
            button.PerformClick()
        End Using
        ' Nothing means no box appeared while the click ran, which several tests assert.
        Return title
    End Function

    <Fact>
    Public Sub TimeoutUnder15IsResetLoggedAndNotSaved()
        Options.txtReceiveTimeout.Text = "14"
        ' A value under 15 shows no box; the text is put back to 15 and an error goes to
        ' Mainform's list instead.
        Assert.Null(ClickAndAnswer(Options.btnSaveReceiveTimeout))
        Assert.Equal("15", Options.txtReceiveTimeout.Text)
        Assert.Equal("Options Error.  Receive timeout must be at least 15", Options.Mainform.ListBox1.Items(0))
        Assert.True(Options.Visible)
        Assert.False(Options.Mainform.IsDisposed)
    End Sub

    <Fact>
    Public Sub PortTimeoutAndIntervalThatAreNotNumbersAreNotSaved()
        Options.txtUdpPort.Text = "abc"
        ' An empty timeout is handled like one under 15, as the checks below show.
        Options.txtReceiveTimeout.Text = ""
        Options.txtWriteInterval.Text = "abc"
        Assert.Null(ClickAndAnswer(Options.btnSavePort))
        Assert.Null(ClickAndAnswer(Options.btnSaveReceiveTimeout))
        Assert.Equal("15", Options.txtReceiveTimeout.Text)
        Assert.Equal("Options Error.  Receive timeout must be at least 15", Options.Mainform.ListBox1.Items(0))
        Assert.Null(ClickAndAnswer(Options.btnSaveInterval))
        Assert.True(Options.Visible)
        Assert.False(Options.Mainform.IsDisposed)
        ' Reload reads back what was stored, and the defaults remain, so none of the bad values
        ' was saved.
        Settings.Reload()
        Assert.Equal(5000, Settings.UdpPort)
        Assert.Equal(60, Settings.CsvWriteInterval)
    End Sub

    <Fact>
    Public Sub PortInterfaceTimeoutAndLocationSaveHideAndCloseMainform()
        Options.txtUdpPort.Text = "5005"
        Options.cboNetworkInterfaces.SelectedIndex = 0
        Options.txtReceiveTimeout.Text = "15"
        Options.txtFolder.Text = "  C:\logs "
        Options.txtFilename.Text = "ecm.csv"
        ' Each of these four saves shows a box with its own title, hides the dialog and disposes
        ' Mainform, so AssertRestart supplies a new Form1 each time.
        AssertRestart(Options.btnSavePort, "UDP Port Changed")
        AssertRestart(Options.btnSaveInterfaces, "Interface Changed")
        AssertRestart(Options.btnSaveReceiveTimeout, "Timeout Changed")
        AssertRestart(Options.btnSaveLocation, "CSV File Location Changed")
        ' The folder is trimmed and given a trailing backslash.
        Assert.Equal("C:\logs\", Options.txtFolder.Text)
        Settings.Reload()
        Assert.Equal(5005, Settings.UdpPort)
        Assert.Equal("lo", Settings.NetworkInterface)
        Assert.Equal(15, Settings.ReceiveTimeout)
        Assert.Equal("C:\logs\", Settings.CsvFolder)
        Assert.Equal("ecm.csv", Settings.CsvFilename)

        ' A blank folder is saved as an empty string, without the backslash added above.
        Options.txtFolder.Text = "   "
        AssertRestart(Options.btnSaveLocation, "CSV File Location Changed")
        Settings.Reload()
        Assert.Equal("", Settings.CsvFolder)
    End Sub

    <Fact>
    Public Sub BoxesAndIntervalSaveWithTheDialogOpenAndCloseHidesIt()
        Options.chkOverwriteCsv.Checked = True
        Options.chkCombinedCsv.Checked = True
        ' The interval panel is shown only while the combined CSV box is checked.
        Assert.True(Options.pnlCsvInterval.Visible)
        Options.txtWriteInterval.Text = "30"
        Assert.Null(ClickAndAnswer(Options.btnSaveInterval))
        Assert.True(Options.Visible)
        ' The check boxes are stored as soon as they change; no save button is clicked for them.
        Settings.Reload()
        Assert.True(Settings.OverwriteCsv)
        Assert.True(Settings.CombinedCsv)
        Assert.Equal(30, Settings.CsvWriteInterval)

        Options.chkCombinedCsv.Checked = False
        Assert.False(Options.pnlCsvInterval.Visible)
        Settings.Reload()
        Assert.False(Settings.CombinedCsv)
        Options.btnCancel.PerformClick()
        Assert.False(Options.Visible)
    End Sub

    <Fact>
    Public Sub EcmBoxSetsItsEcmAndSaveKeepsTheOthers()
        Dim boxes() As CheckBox = {Options.chkEcm1, Options.chkEcm2, Options.chkEcm3, Options.chkEcm4, Options.chkEcm5}
        For n As Integer = 1 To 5
            ' The box is checked and then cleared so its handler runs for both states and leaves
            ' this ECM off.
            boxes(n - 1).Checked = True
            boxes(n - 1).Checked = False
            Assert.False(Options.Mainform.Ecms(n - 1).Enabled)
            Settings.Reload()
            ' This copy keeps the lambda below from capturing the loop variable.
            Dim lastOff As Integer = n
            ' A new Form1 reads the ECM flags from the saved settings, which shows that each save
            ' keeps the flags of the other ECMs.
            Using saved As New tenEcmCsvLogger.Form1
                ' ECMs 1 to n are now off, the others as saved before.
                Assert.Equal(Enumerable.Range(1, 5).Select(Function(k) k > lastOff), saved.Ecms.Select(Function(e) e.Enabled))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub DebugOnIsSavedAndLogsThePathToTheDebugFile()
        ' An empty temporary file gives the debug log a known path to read back.
        Options.Mainform.DebugFn = Path.GetTempFileName()
        Options.chkDebug.Checked = True
        Settings.Reload()
        Assert.True(Settings.DebugOn)
        Dim message As String = "Writing Debug Log to: " & Options.Mainform.DebugFn
        Assert.Equal(message, Options.Mainform.ListBox1.Items(0))
        ' In the file, the message ends the line with CRLF and follows a space after whatever the
        ' logger writes first.
        Assert.EndsWith(" " & message & vbCrLf, File.ReadAllText(Options.Mainform.DebugFn))
    End Sub

    Private Sub AssertRestart(ByVal button As Button, ByVal title As String)
        ' Each call needs a fresh Form1 because the previous save disposed Mainform, and it shows
        ' the dialog again after the save hid it.
        Options.Mainform = New tenEcmCsvLogger.Form1
        Options.Show()
        Assert.Equal(title, ClickAndAnswer(button))
        Assert.False(Options.Visible)
        Assert.True(Options.Mainform.IsDisposed)
    End Sub

End Class
