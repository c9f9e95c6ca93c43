''' <summary>Start-up, the trial and registration (MDIRecipe, frmRegister).</summary>
Public Class StartTests
    ''' <summary>
    ''' Start receives a seeding action that renames the recipe button's English caption in the
    ''' language table. The assertion on the button text therefore shows that the caption is read
    ''' from that table.
    ''' </summary>
    <Fact>
    Public Sub FirstStartWritesTodayAndShowsRegisterBesideAWorkingMainWindow()
        Dim main = Start(Sub() Sql("RecipeLang", "UPDATE MDIRecipe SET RecipeToolStripButton = 'Oppskrifter' WHERE Language = 'English'"))
        Run(Sub()
                Assert.True(main.ToolStrip.Enabled)
                Assert.True(main.MenuStrip.Enabled)
                Assert.Equal("Oppskrifter", main.RecipeToolStripButton.Text)
                Assert.True(WindowsApplication1.My.MyProject.Forms.frmRegister.Visible)
                Assert.Equal("0", WindowsApplication1.My.MyProject.Forms.frmRegister.txtProgramUsed.Text)
            End Sub)
        ' Sql runs after Run returns, and the first start must have stored a value that IsDate
        ' accepts as the registration date.
        Assert.True(IsDate(Sql("Main", "SELECT DateRegister FROM MyRec")))
    End Sub

    <Fact>
    Public Sub AnEndedTrialLeavesOnlyTheRegisterWindow()
        ' The registration date is written thirty days back in the current culture's short date
        ' pattern, so the register window shows 30 days used, the program is invalid and both
        ' menus are disabled.
        Dim main = Start(Sub() Sql("Main", "UPDATE MyRec SET DateRegister = '" & Format(Now.AddDays(-30), Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern) & "'"))
        Run(Sub()
                Assert.False(main.ToolStrip.Enabled)
                Assert.False(main.MenuStrip.Enabled)
                Assert.True(WindowsApplication1.My.MyProject.Forms.frmRegister.Visible)
                Assert.Equal("30", WindowsApplication1.My.MyProject.Forms.frmRegister.txtProgramUsed.Text)
                Assert.True(m_ProgramInvalid)
            End Sub)
    End Sub

    <Fact>
    Public Sub AMadeUpKeyIsRefused()
        Start()
        Run(Sub()
                Dim register = WindowsApplication1.My.MyProject.Forms.frmRegister
                ' A made-up key of sixteen hexadecimal characters must leave the program invalid
                ' after the click.
                register.txtLiberationKey.Text = "0123456789ABCDEF"
                register.cmdRegister.PerformClick()
                Assert.True(m_ProgramInvalid)
            End Sub)
        ' The refused key leaves RegistrationKey empty and shows the not-valid message.
        Assert.Equal("", Sql("Main", "SELECT RegistrationKey FROM MyRec"))
        Assert.Contains(Messages, Function(m) m.Contains("The Liberation Key is not valid"))
    End Sub
End Class
