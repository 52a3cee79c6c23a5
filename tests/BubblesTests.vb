Public Class BubblesTests
    Private Shared ReadOnly Names As String() = {"MaterialGlass", "Radius", "ShowBubbles", "ShowShadows", "SphereDensity", "TurbulenceNumOctaves"}

    Private Shared Sub SetPreset(ByVal preset As String)
        Ui.SetPreset(Function() Ui.Forms.Main, preset)
    End Sub

    <Fact>
    Public Sub PresetsWriteOnlyTheirValues()
        Ui.Start()
        SetPreset("Glassy (Big)")
        Assert.Equal("1120000000", Ui.Value("Bubbles", "Radius"))
        Assert.Equal("1", Ui.Value("Bubbles", "ShowShadows"))
        For Each name As String In Names.Except({"Radius", "ShowShadows"})
            Assert.Null(Ui.Value("Bubbles", name))
        Next
        SetPreset("Default")
        For Each name As String In Names
            Assert.Null(Ui.Value("Bubbles", name))
        Next
    End Sub

    <Fact>
    Public Sub CustomWritesAllSixValuesOnTheTick()
        Ui.Start()
        SetPreset("Default")
        Ui.Run(Sub()
                   Dim main = Ui.Forms.Main
                   main.Preset.Text = "Custom"
                   main.BoS.Text = "Medium"
                   main.BCC.Text = "Fast"
                   main.Bradius.Text = "Normal"
                   main.BStyle.Text = "Glassy"
                   main.Shadw.Text = "Yes"
                   main.Bcg.Text = "No"
                   Ui.Raise(main.SetB, "MouseHover")
                   main.SetB.PerformClick()
               End Sub)
        Assert.False(Ui.Run(Function() Ui.Forms.Main.ViewB.Enabled))
        Ui.Wait(2000)
        Assert.Equal("1", Ui.Value("Bubbles", "MaterialGlass"))
        Assert.Equal("1111121110", Ui.Value("Bubbles", "Radius"))
        Assert.Equal("1", Ui.Value("Bubbles", "ShowBubbles"))
        Assert.Equal("1", Ui.Value("Bubbles", "ShowShadows"))
        Assert.Equal("1600000000", Ui.Value("Bubbles", "SphereDensity"))
        Assert.Equal("200", Ui.Value("Bubbles", "TurbulenceNumOctaves"))
        Assert.True(Ui.Run(Function() Ui.Forms.Main.ViewB.Enabled))
    End Sub

    <Fact>
    Public Sub CustomRefusesEmptyAndNonDwordFields()
        Ui.Start()
        SetPreset("Default")
        Ui.Post(Sub()
                    Dim main = Ui.Forms.Main
                    main.Preset.Text = "Custom"
                    main.BoS.Text = ""
                    main.BCC.Text = "Fast"
                    main.Bradius.Text = "Normal"
                    main.BStyle.Text = "Glassy"
                    main.Shadw.Text = "Yes"
                    main.Bcg.Text = "No"
                    main.SetB.PerformClick()
                End Sub)
        Assert.Contains("Please fill every field", Ui.Answer(DialogResult.OK))
        For Each bad As String In {" 15", "-1", "4294967296", "many"}
            Ui.Run(Sub()
                       Ui.Forms.Main.BoS.Text = "Small"
                       Ui.Forms.Main.BCC.Text = bad
                       Ui.Raise(Ui.Forms.Main.SetB, "MouseHover")
                       Ui.Forms.Main.SetB.PerformClick()
                   End Sub)
            Assert.Contains("Please enter numbers only", Ui.Answer(DialogResult.OK))
            For Each name As String In Names
                Assert.Null(Ui.Value("Bubbles", name))
            Next
            Assert.True(Ui.Run(Function() Ui.Forms.Main.ViewB.Enabled))
        Next
    End Sub

    <Fact>
    Public Sub QuickGuideSetsStyleAndSize()
        Ui.Start()
        SetPreset("Default")
        Ui.Run(Sub() Ui.Forms.Main.QGB.PerformClick())
        Ui.Run(Sub()
                   Ui.Forms.Quickstart.ComboBox1.Text = "Glassy"
                   Ui.Forms.Quickstart.Button1.PerformClick()
               End Sub)
        Ui.Run(Sub()
                   Ui.Forms.Quickstart2.ComboBox1.Text = "Big"
                   Ui.Forms.Quickstart2.Button1.PerformClick()
               End Sub)
        Ui.Run(Sub() Ui.Forms.Quickstart3.Button1.PerformClick())
        Assert.Equal("1", Ui.Value("Bubbles", "MaterialGlass"))
        Assert.Equal("1120000000", Ui.Value("Bubbles", "Radius"))
        Assert.False(Ui.Run(Function() Application.OpenForms.OfType(Of SevenScreensaverEditor.Quickstart3)().Any()))
    End Sub
End Class
