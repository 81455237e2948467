Public Class WizardTests

    <Fact>
    Public Sub ScanListsEachChipAtItsAddressAndSelectsTheFirst()
        RunUi(
            Sub()
                Dim wizard = ScannedWizard("21 1B=64 43=3A 6F=02 41=09" & vbLf & "25 1B=64 43=09 41=09")
                Dim items = wizard.cbI2CAddress.Items.Cast(Of String).ToList()
                Assert.Equal(16, items.Count)
                Assert.Equal("21h - OBDEREN9101-1 Platform PSE -- 4-pair Quad", items(1))
                Assert.Equal("25h - OBDEREN4271/90B (Type 2 PSE)", items(5))
                Assert.Equal(14, items.Where(Function(i) i.EndsWith("Empty")).Count())
                Assert.Equal(1, wizard.cbI2CAddress.SelectedIndex)
                Assert.Equal(&H21, CInt(wizard.cbI2CAddress.Tag))
            End Sub)
    End Sub

End Class
