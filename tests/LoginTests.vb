''' <summary>The start: frmLogin with the seed employee, the date check's expired splash, then the wizard or the main window.</summary>
Public Class LoginTests
    <Fact>
    Public Sub SeedEmployeeLogsInAndMeetsTheExpiredSplash()
        Dim lo_Login As frmLogin = Login()
        ' The seed login is expected to leave lg_Edition at 8, the value the date check and splash
        ' run under.
        Assert.Equal(8, lg_Edition)
        ' The failure text is AllMessages(), so a failed login shows what the screens reported.
        Assert.True(gl_EmpID > 0, AllMessages())
        ' A successful login hides the login form, and the date check's expired splash is then the
        ' visible window.
        Assert.False(lo_Login.Visible)
        Assert.True(Application.OpenForms.OfType(Of frmliteexpiredSplash).Single().Visible)
    End Sub

    <Fact>
    Public Sub WrongPasswordKeepsTheLoginOpen()
        Dim lo_Login As frmLogin = Login("galbetia", "wrong")
        ' A refused password leaves gl_EmpID at 0 and the login form still shown for another try.
        Assert.Equal(0, gl_EmpID)
        Assert.True(lo_Login.Visible)
    End Sub
End Class

Public Class MainWindowTests
    <Fact>
    Public Sub ContinueOpensTheMainWindowAndItsMenusOpenScreens()
        ' ClickMenu returns the form its menu item opened, so the form's type shows which screen
        ' the item leads to.
        Dim lo_Main As Form = OpenMain()
        Assert.IsType(Of frmMainEnterprise)(lo_Main)
        Assert.True(lo_Main.Visible, AllMessages())
        Dim lo_Form As Form = ClickMenu("tsmiMyProfile")
        Assert.IsType(Of frmMyProfile)(lo_Form)
    End Sub
End Class

Public Class LiteLoginTests
    <Fact>
    Public Sub TheLiteScreenLogsInWithItsHiddenBoxesAsTheSeedEmployee()
        ' Passing Nothing for both login and password drives the screen with hidden text boxes,
        ' which still signs in as empID 1.
        Dim lo_Login As frmLogin = Login(Nothing, Nothing)
        Assert.False(lo_Login.txtLogin.Visible)
        Assert.Equal(1L, gl_EmpID)
        Assert.True(Application.OpenForms.OfType(Of frmliteexpiredSplash).Single().Visible)
    End Sub
End Class
