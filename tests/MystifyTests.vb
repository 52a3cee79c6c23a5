Public Class MystifyTests
    <Fact>
    Public Sub PresetWritesItsValues()
        Ui.Start()
        Ui.SetPreset(Function() Ui.Forms.Main2, "Default")
        Assert.Null(Ui.Value("Mystify", "NumLines"))
        Ui.SetPreset(Function() Ui.Forms.Main2, "Stuffy")
        Assert.Equal("1", Ui.Value("Mystify", "Blur"))
        Assert.Equal("15", Ui.Value("Mystify", "NumLines"))
        Assert.Equal("1050000000", Ui.Value("Mystify", "LineWidth"))
    End Sub

    <Fact>
    Public Sub CustomWritesBlurLinesAndWidth()
        Ui.Start()
        For Each choice As String() In {({"Yes", "1"}), ({"No", "0"})}
            Ui.SetPreset(Function() Ui.Forms.Main2, "Default")
            Ui.Run(Sub()
                       Dim mystify = Ui.Forms.Main2
                       mystify.Preset.Text = "Custom"
                       mystify.LineStyle.Text = choice(0)
                       mystify.BLines.Text = "Medium"
                       mystify.LWidth.Text = "Big"
                       Ui.Raise(mystify.SetB, "MouseHover")
                       mystify.SetB.PerformClick()
                   End Sub)
            Ui.Wait(500)
            Assert.Equal(choice(1), Ui.Value("Mystify", "Blur"))
            Assert.Equal("40", Ui.Value("Mystify", "NumLines"))
            Assert.Equal("1060000000", Ui.Value("Mystify", "LineWidth"))
        Next
    End Sub

    <Fact>
    Public Sub CustomRefusesAWord()
        Ui.Start()
        Ui.SetPreset(Function() Ui.Forms.Main2, "Stuffy")
        Ui.Run(Sub()
                   Dim mystify = Ui.Forms.Main2
                   mystify.Preset.Text = "Custom"
                   mystify.LineStyle.Text = "Yes"
                   mystify.BLines.Text = "many"
                   mystify.LWidth.Text = "Big"
                   mystify.SetB.PerformClick()
               End Sub)
        Assert.Contains("Please enter numbers only", Ui.Answer(DialogResult.OK))
        For Each name As String In {"Blur", "NumLines", "LineWidth"}
            Assert.Null(Ui.Value("Mystify", name))
        Next
    End Sub

    <Fact>
    Public Sub QuickGuideSetsTheLines()
        Ui.Start()
        Ui.SetPreset(Function() Ui.Forms.Main2, "Default")
        Ui.Run(Sub() Ui.Forms.Main2.QGB.PerformClick())
        Ui.Run(Sub()
                   Ui.Forms._2Quickstart.ComboBox1.Text = "Big"
                   Ui.Forms._2Quickstart.Button1.PerformClick()
               End Sub)
        Assert.Equal("80", Ui.Value("Mystify", "NumLines"))
    End Sub
End Class
