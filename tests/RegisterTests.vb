Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The tests write the registry that Mono keeps under HOME: the test command points HOME at a new folder.
Public Class Modals
    ' Closes the newest open form on each tick, as a user would: the Register dialog by its Close button,
    ' a message box or the reports window by closing it.
    Public Shared Function CloseModals() As Timer
        ' Ticking every 400 ms lets the caller enter a modal loop first, such as ShowDialog, a
        ' message box or Application.Run; the tick then fires inside that loop and ends it, so the
        ' blocking call returns.
        Dim t As New Timer With {.Interval = 400}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count = 0 Then Return
                               Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If TypeOf f Is frmRegister Then CType(f, frmRegister).btnClose.PerformClick() Else f.Close()
                           End Sub
        t.Start()
        Return t
    End Function
End Class

Public Class RegisterTests
    Const RegPath As String = "Software\Landaren\SnapLogger"

    <Fact>
    Public Sub StartOnANewMachineBeginsTheTrialAndOpensTheNamedReport()
        ' Deleting the key, with False so a missing key raises no error, makes Main find no
        ' InsDate and start the trial today.
        Registry.CurrentUser.DeleteSubKeyTree(RegPath, False)
        ' Removing the old page makes the last assertion read only what this run writes.
        IO.File.Delete(Application.StartupPath & "/temp.htm")
        Using closer = Modals.CloseModals()
            modMain.Main({"Active Computer Hours Report"})
        End Using

        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(RegPath)
        Assert.Equal(Today, CDate(key.GetValue("InsDate")))
        ' No Name or RegNo is stored, so Main compares an empty string with the dashed digit
        ' string KeyGen gives, and the run is unregistered.
        Assert.False(Registered)
        Assert.Equal(Environment.GetEnvironmentVariable("HOME") & "\SnapLogger", SaveLocation)
        Assert.Equal(30, Interval)
        Assert.Contains("<td>" & Today.ToShortDateString & "</td><td>00:00</td>", IO.File.ReadAllText(Application.StartupPath & "/temp.htm"))
    End Sub

    <Theory>
    <InlineData(0, "This is day 1 of your 15 days trial", "Blue")>
    <InlineData(20, "Your 15 days free trial period is over", "Red")>
    Public Sub TrialStatusCountsDaysFromTheInstallDate(ByVal daysAgo As Integer, ByVal text As String, ByVal colour As String)
        ' Setting the shared InsDate directly skips Main; 0 days ago is day 1, and 20 days is past
        ' the 15-day trial.
        InsDate = Today.AddDays(-daysAgo)
        Using f As New frmRegister
            f.Show()
            Assert.Equal(text, f.lblMsg.Text)
            Assert.Equal(Color.FromName(colour), f.lblMsg.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub WrongRegistrationNumberIsRefusedAndNothingStored()
        Registry.CurrentUser.DeleteSubKeyTree(RegPath, False)
        Registered = False
        ' Using disposes the timer before the form; the Visible check shows the dialog stayed open
        ' after the click.
        Using f As New frmRegister, closer = Modals.CloseModals()
            f.Show()
            f.txtName.Text = "Jane Doe"
            f.txtRegNo.Text = "1234-5678-9012-3456"
            f.btnRegister.PerformClick()
            Assert.True(f.Visible)
        End Using
        Assert.False(Registered)
        Assert.Null(Registry.GetValue("HKEY_CURRENT_USER\" & RegPath, "Name", Nothing))
    End Sub
End Class
