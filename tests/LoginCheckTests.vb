' The password dialog as the menu items use it: New LoginCheck, TypeKbn, ShowDialog, RetCd
Public Class LoginCheckTests
    ''' <summary>
    ''' Opens the dialog for the given kind and answers each window it shows in turn; RetCd is read
    ''' only after ShowDialog returns.
    ''' </summary>
    Private Shared Function Check(typeKbn As Integer, ParamArray dialogs() As Action(Of Form)) As Integer
        Dim user As New Session()
        Dim dialog As New LoginCheck With {.TypeKbn = typeKbn}
        user.Answer(Sub() dialog.ShowDialog(), dialogs)
        Return dialog.RetCd
    End Function

    ' An entry that leaves the dialog open with this message
    Private Shared Function Refused(text As String, message As String) As Action(Of Form)
        ' Use this before the last answer, because it asserts that the dialog is still visible and
        ' shows the given error label, so the next queued answer can reach the same dialog.
        Return Sub(dialog)
                   Session.Enter(text)(dialog)
                   Assert.True(dialog.Visible)
                   Assert.Equal(message, Session.Field(dialog, "lblErr").Text)
               End Sub
    End Function

    Private Shared ReadOnly Cancel As Action(Of Form) = Sub(dialog) Session.Click(dialog, "btnCansel")

    <Fact>
    Public Sub EmptyEntryIsAskedAgainAndTheThirdWrongOneEndsWithMinusOne()
        ' The empty entry keeps the dialog open without counting as a wrong one; only the third
        ' wrong password closes it, with -1.
        Assert.Equal(-1, Check(0, Refused("", "パスワードを入力してください。"),
                               Refused("wrong", "パスワードに誤りがあります。"),
                               Refused("wrong", "パスワードに誤りがあります。"),
                               Session.Enter("wrong")))
    End Sub

    <Fact>
    Public Sub EnterMovesToOKAndCancelEndsWithZero()
        Assert.Equal(0, Check(0, Sub(dialog)
                                     Dim field = Session.Field(dialog, "txtPasswd")
                                     field.Focus()
                                     ' OnKeyDown is protected, so it is raised by reflection;
                                     ' Enter moves focus to the OK button instead of submitting
                                     ' the entry.
                                     Session.Raise(field, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                     Assert.Equal("btnOK", dialog.ActiveControl.Name)
                                     Cancel(dialog)
                                 End Sub))
    End Sub

    <Fact>
    Public Sub EachKindTakesItsOwnPassword()
        ' connection: the admin password too; settings: the admin password only; licence: the licence code only
        Assert.Equal(1, Check(0, Session.Enter("password")))
        ' Kind 1 refuses the connection password and takes only the admin password; kind 0 takes
        ' either.
        Assert.Equal(1, Check(1, Refused("user", "パスワードに誤りがあります。"), Session.Enter("password")))
        ' Kind 9 retitles the dialog for a licence code and refuses the admin password; cancelling
        ' then gives 0.
        Assert.Equal(0, Check(9, Sub(dialog) Assert.Equal("ﾗｲｾﾝｽｺｰﾄﾞ入力", dialog.Text),
                              Refused("password", "ﾗｲｾﾝｽｺｰﾄﾞに誤りがあります。"), Cancel))
    End Sub
End Class
