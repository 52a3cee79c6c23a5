Public Class RibbonsTests
    <Fact>
    Public Sub PresetWritesItsValues()
        Ui.Start()
        Ui.SetPreset(Function() Ui.Forms.Main3, "Default")
        Assert.Null(Ui.Value("Ribbons", "NumRibbons"))
        Ui.SetPreset(Function() Ui.Forms.Main3, "Meteor")
        Assert.Equal("1", Ui.Value("Ribbons", "Blur"))
        Assert.Equal("4", Ui.Value("Ribbons", "NumRibbons"))
        Assert.Equal("1070000000", Ui.Value("Ribbons", "RibbonWidth"))
    End Sub

    <Fact>
    Public Sub CustomWritesBlurAndKeepsOnlyDigits()
        Ui.Start()
        For Each choice As String() In {({"Yes", "1"}), ({"No", "0"})}
            Ui.SetPreset(Function() Ui.Forms.Main3, "Default")
            Ui.Run(Sub()
                       Dim ribbons = Ui.Forms.Main3
                       ribbons.Preset.Text = "Custom"
                       ribbons.LineStyle.Text = choice(0)
                       ribbons.BLines.Text = "Medium"
                       ribbons.LWidth.Text = "1,024,200,000"
                       Ui.Raise(ribbons.SetB, "MouseHover")
                       ribbons.SetB.PerformClick()
                   End Sub)
            Ui.Wait(500)
            Assert.Equal(choice(1), Ui.Value("Ribbons", "Blur"))
            Assert.Equal("40", Ui.Value("Ribbons", "NumRibbons"))
            Assert.Equal("1024200000", Ui.Value("Ribbons", "RibbonWidth"))
        Next
    End Sub

    <Fact>
    Public Sub QuickGuideSetsTheRibbons()
        Ui.Start()
        Ui.SetPreset(Function() Ui.Forms.Main3, "Default")
        Ui.Run(Sub() Ui.Forms.Main3.QGB.PerformClick())
        Ui.Run(Sub()
                   Ui.Forms._3Quickstart.ComboBox1.Text = "Big"
                   Ui.Forms._3Quickstart.Button1.PerformClick()
               End Sub)
        Assert.Equal("80", Ui.Value("Ribbons", "NumRibbons"))
    End Sub
End Class
