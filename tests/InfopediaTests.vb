''' <summary>Help > Infopedia: categories from the data files, Next and Previous, Details.</summary>
Public Class InfopediaTests

    <Fact>
    Public Sub InfopediaStepsWrapsAndShowsDetails()
        Run(Sub()
                Dim main As frmMain = NewGame()
                Click(main, "mnuHelpInfo")
                ' The Infopedia is found among the open forms because the menu click leaves it
                ' open for the test to drive.
                Dim pedia As frmInfopedia = Application.OpenForms.OfType(Of frmInfopedia)().Single()
                ' name polls lblName until it matches instead of reading it once, since the label
                ' may not be set when a click returns.
                Dim name = Function(expected As String) WaitFor(Function() Text(pedia, "lblName") = expected)
                Assert.True(name("Dagger"))
                Assert.NotNull(DirectCast(Part(pedia, "picImage"), PictureBox).Image)
                Click(pedia, "btnNext")
                Assert.True(name("Short Sword"))
                Assert.Equal("Max Damage: 7", Text(pedia, "lblTwo"))
                ' Two Previous clicks from Short Sword pass Dagger and wrap round to the last
                ' weapon, Doom Blade.
                Click(pedia, "btnPrevious")
                Click(pedia, "btnPrevious")
                Assert.True(name("Doom Blade"))

                DirectCast(Part(pedia, "radSkills"), RadioButton).Checked = True
                Assert.True(name("MagicShield"))
                ' Details is clicked only after it becomes enabled for the selected skill.
                Assert.True(WaitFor(Function() DirectCast(Part(pedia, "btnDetails"), Button).Enabled))
                Click(pedia, "btnDetails")
                DirectCast(Part(pedia, "radMonsters"), RadioButton).Checked = True
                Assert.True(name("Shadow Dancer"))
                Click(pedia, "btnDetails")
                ' Each Details click shows one message box titled with the display name, so
                ' MagicShield appears as "Magic Shield".
                Assert.Equal({"Magic Shield", "Shadow Dancer"}, Shown.Where(Function(s) s.StartsWith("MessageBoxForm")).Select(Function(s) s.Split("|"c)(1)))

                ' The timer is captured before Close so its state can be read afterwards. Closing
                ' the form must stop it.
                Dim timer As System.Windows.Forms.Timer = DirectCast(Part(pedia, "Timer"), System.Windows.Forms.Timer)
                pedia.Close()
                Assert.False(timer.Enabled)
            End Sub)
    End Sub

End Class
