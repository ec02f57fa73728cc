Public Class StartTests
    ' Welcome > Design > DemoNav's NAV8802 opens the Mixer with the model's channels and defaults.
    <Fact>
    Public Sub DesignStartOpensTheMixerWithTheModelsChannels()
        Run(Sub()
                StartDesign(5)
                Assert.True(WaitFor(Function() Mixerfrm.Visible Or Matrixfrm.Visible))
                Assert.Equal("NAV8802", m_strProductName(m_nDev))
                Assert.Equal(8, InChCount(0))
                Assert.Equal(160, DatGet("Int_LVL0", SetTarget(-1, 3, 0, 2, 0)))
            End Sub)
    End Sub
End Class
