Imports NnsTextBox.NnsTextBox

''' <summary>
''' Unit tests of the fncCheck rules of NnsTextBox and of the key panel, run without starting the
''' screen.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub EachFieldModeAcceptsAndRejects()
        Dim v As String = ""
        Dim num As New NnsTextBox.NnsTextBox With {.NnsMode = USE_MODE.NUMERIC, .NnsMinValue = 1, .NnsMaxValue = 99999, .NnsMaxByte = 5, .NnsFormat = "###0"}
        ' fncCheck returns whether the text passes and gives the formatted value through v; ###0
        ' turns 0012 into 12.
        Assert.True(num.fncCheck("0012", v))
        Assert.Equal("12", v)
        Assert.False(num.fncCheck("0", v))
        Assert.False(num.fncCheck("1.5", v))
        Assert.False(num.fncCheck("-5", v))
        ' A negative value passes only once Nnsﾏｲﾅｽ is on and NnsMinValue is lowered; NnsOnlyChar
        ' then limits input to the listed values.
        num.Nnsﾏｲﾅｽ = True
        num.NnsMinValue = -10
        Assert.True(num.fncCheck("-5", v))
        num.NnsOnlyChar = "0,1,9"
        Assert.True(num.fncCheck("9", v))
        Assert.False(num.fncCheck("2", v))

        Dim dte As New NnsTextBox.NnsTextBox With {.NnsMode = USE_MODE.DATEFORMAT, .NnsMaxByte = 8, .NnsFormat = "0000/00/00"}
        Assert.True(dte.fncCheck("20240229", v))
        Assert.Equal("2024/02/29", v)
        Assert.True(dte.fncCheck("0000/00/00", v))
        ' The 29th of February fails in a non-leap year, and six digits are too short for a date.
        Assert.False(dte.fncCheck("20230229", v))
        Assert.False(dte.fncCheck("202612", v))

        Dim tim As New NnsTextBox.NnsTextBox With {.NnsMode = USE_MODE.TIME_HM, .NnsMaxByte = 4, .NnsFormat = "00:00"}
        Assert.True(tim.fncCheck("23:59", v))
        Assert.True(tim.fncCheck("930", v))
        Assert.Equal("09:30", v)
        Assert.False(tim.fncCheck("2400", v))
        Assert.False(tim.fncCheck("1260", v))

        Dim txt As New NnsTextBox.NnsTextBox With {.NnsMode = USE_MODE.NANIMO, .NnsMaxByte = 4}
        ' NnsMaxByte counts bytes: two kanji fill four, so one more letter fails.
        Assert.True(txt.fncCheck("漢字", v))
        Assert.False(txt.fncCheck("漢字A", v))
    End Sub

    <Fact>
    Public Sub KeyPanelRaisesEnabledKeysOnlyAndPageTwoMapsF1ToKey13()
        Dim pnl As New cntFkeyPanel.cntFkeyPanel
        Dim keys As New List(Of Integer)
        AddHandler pnl.cntFkey_Down, Sub(k) keys.Add(k)
        pnl.mcntFPintF_FUNC(1) = True
        pnl.mcntFPintF_FUNC(13) = True
        pnl.cntsubFP_Disp(1)
        pnl.cntFkey_Down_Chk(3)
        pnl.cntFkey_Down_Chk(1)
        ' On page 2 the panel reports F1 as key 13; key 3 was never enabled, so only 1 and 13
        ' arrive.
        pnl.cntsubFP_Disp(2)
        pnl.cntFkey_Down_Chk(1)
        Assert.Equal({1, 13}, keys)
    End Sub
End Class
