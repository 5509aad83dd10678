Imports System.Globalization
Imports System.Threading
Imports HGM8100N

Public Class LanguageHelperTests
    <Fact>
    Public Sub SetLanguageSwitchesTheThreadCultureAndFailsOnAnUnknownOne()
        ' The test changes the thread's UI culture, so it keeps the one in force beforehand and
        ' puts it back in the Finally block even when an assertion fails.
        Dim saved = Thread.CurrentThread.CurrentUICulture
        Try
            Using frm As New Form
                ' A form without resources fails after the culture has changed.
                Assert.False(LanguageHelper.SetLanguage("zh-TW", frm))
                Assert.Equal("zh-TW", Thread.CurrentThread.CurrentUICulture.Name)
                Assert.False(LanguageHelper.SetLanguage("no-such-culture-xx", frm))
                ' An unknown culture name leaves in place the culture that the earlier call set.
                Assert.Equal("zh-TW", Thread.CurrentThread.CurrentUICulture.Name)
            End Using
        Finally
            ' Both the UI and the formatting culture are restored from the one saved UI culture.
            Thread.CurrentThread.CurrentUICulture = saved
            Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub
End Class
