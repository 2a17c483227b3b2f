''' <summary>
''' Exercises the registration menus and the trial date check through the running app's forms. A
''' rejected key must leave the user unregistered with no RegistrationKey in the common app-data
''' registry, and Cancel brings the hidden main window back. Unregistering keeps the registration on
''' Cancel and clears it on OK, swapping which of mnuregister and mnuunregister is visible. A date
''' saved three days ahead reloads and still lets the app open; writing yesterday as FutureDate in
''' yyyy-MM-dd form must keep RunApp from calling the test's callback and show the trial-expired
''' message.
''' </summary>
<TestFixture>
Public Class RegisterTests
    <SetUp>
    Public Sub SetUp()
        FreshStart()
    End Sub

    <Test>
    Public Sub RegisterRefusesTheKey()
        RunApp(Sub(main)
                   Ctl(main, "mnuregister").PerformClick()
                   Assert.IsFalse(main.Visible)
                   Assert.IsTrue(Dia1.Visible)
                   Ctl(Dia1, "txtkey").Text = "ABCD-1234-EFGH"
                   Ctl(Dia1, "OK_Button").PerformClick()
                   Assert.That(Messages, Has.Some.EqualTo("Register: Invalid Registration Key."))
                   Assert.IsFalse(isRegisteredUser)
                   Assert.IsNull(Application.CommonAppDataRegistry.GetValue("RegistrationKey"))
                   Ctl(Dia1, "Cancel_Button").PerformClick()
                   Assert.IsTrue(main.Visible)
                   Assert.IsTrue(Ctl(main, "mnuregister").Visible)
                   Assert.IsFalse(Ctl(main, "mnuunregister").Visible)
               End Sub)
    End Sub

    <Test>
    Public Sub UnRegisterClearsTheRegistration()
        RunApp(Sub(main)
                   isRegisteredUser = True
                   main.ShowRegistration()
                   Ctl(main, "mnuunregister").PerformClick()
                   Assert.IsFalse(main.Visible)
                   Ctl(Dia2, "Cancel_Button").PerformClick()
                   Assert.IsTrue(isRegisteredUser)
                   Assert.IsTrue(main.Visible)

                   Ctl(main, "mnuunregister").PerformClick()
                   Ctl(Dia2, "OK_Button").PerformClick()
                   Assert.IsFalse(isRegisteredUser)
                   Assert.IsTrue(main.Visible)
                   Assert.IsTrue(Ctl(main, "mnuregister").Visible)
                   Assert.IsFalse(Ctl(main, "mnuunregister").Visible)
               End Sub)
    End Sub

    <Test>
    Public Sub FutureDateSettingEndsTheTrial()
        RunApp(Sub(main)
                   Ctl(main, "mnudate").PerformClick()
                   Ctl(DateSetting, "dtpdate").Value = Date.Today.AddDays(3)
                   Ctl(DateSetting, "cmdsave").PerformClick()
                   Ctl(DateSetting, "cmdclose").PerformClick()
                   Ctl(main, "mnudate").PerformClick()
                   Assert.AreEqual(Date.Today.AddDays(3), Ctl(DateSetting, "dtpdate").Value.Date)
               End Sub)
        Dim opened As Boolean = False
        RunApp(Sub(main) opened = True)
        Assert.IsTrue(opened)

        Application.CommonAppDataRegistry.SetValue("FutureDate", Date.Today.AddDays(-1).ToString("yyyy-MM-dd"))
        opened = False
        RunApp(Sub(main) opened = True)
        Assert.IsFalse(opened)
        Assert.That(Messages, Has.Some.EqualTo("Trial Expired: The trial period of this application has expired."))
    End Sub
End Class
