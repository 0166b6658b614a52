' Applies a ten-band parametric equalizer, stereo balance and preamp to one BASS audio channel,
' restoring their levels from saved user settings. SetStrm stores the channel handle in qstrm,
' creates the ten DX8 parametric EQ effects through SetEQ10, then applies the saved gains, balance
' and preamp. UpdateEQ, UpdatePAN and UpdatePreamp act on qstrm and on the effect handles kept in
' fxEQ, so calls made before SetStrm target handle zero. Every method swallows exceptions.
Imports Un4seen.Bass

Module ModuleEqualizer
    ''' <summary>
    ''' Ten effect handles, where index 0 to 9 is the band number that UpdateEQ takes; an index
    ''' outside that range throws and the exception is swallowed.
    ''' </summary>
    Private ReadOnly fxEQ() As Integer = New Integer(9) {}

    Private qstrm As Integer = 0

    Public Sub SetStrm(getstrm As Integer)

        qstrm = getstrm

        ' The effects must exist before UpdateEQ runs, because UpdateEQ only changes a gain when
        ' reading the band's current parameters succeeds.
        SetEQ10()

        UpdateEQ(0, My.Settings.eq1)
        UpdateEQ(1, My.Settings.eq2)
        UpdateEQ(2, My.Settings.eq3)
        UpdateEQ(3, My.Settings.eq4)
        UpdateEQ(4, My.Settings.eq5)
        UpdateEQ(5, My.Settings.eq6)
        UpdateEQ(6, My.Settings.eq7)
        UpdateEQ(7, My.Settings.eq8)
        UpdateEQ(8, My.Settings.eq9)
        UpdateEQ(9, My.Settings.eq10)
        UpdatePAN(My.Settings.balance)
        UpdatePreamp(My.Settings.preamp)
    End Sub

    Public Sub SetEQ10()

        Dim b As BASS_DX8_PARAMEQ = New BASS_DX8_PARAMEQ()

        Try
            fxEQ(0) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(1) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(2) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(3) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(4) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(5) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(6) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(7) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(8) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)
            fxEQ(9) = Bass.BASS_ChannelSetFX(qstrm, BASSFXType.BASS_FX_DX8_PARAMEQ, 0)

            ' One structure is reused for every band, so all bands share bandwidth 18 and start at
            ' gain 0, and only the center frequency changes between calls.
            b.fBandwidth = 18
            b.fCenter = 80
            b.fGain = 0

            Bass.BASS_FXSetParameters(fxEQ(0), b)
            b.fCenter = 120
            Bass.BASS_FXSetParameters(fxEQ(1), b)
            b.fCenter = 250
            Bass.BASS_FXSetParameters(fxEQ(2), b)
            b.fCenter = 500
            Bass.BASS_FXSetParameters(fxEQ(3), b)
            b.fCenter = 1000
            Bass.BASS_FXSetParameters(fxEQ(4), b)
            b.fCenter = 1800
            Bass.BASS_FXSetParameters(fxEQ(5), b)
            b.fCenter = 3500
            Bass.BASS_FXSetParameters(fxEQ(6), b)
            b.fCenter = 7000
            Bass.BASS_FXSetParameters(fxEQ(7), b)
            b.fCenter = 10000
            Bass.BASS_FXSetParameters(fxEQ(8), b)
            b.fCenter = 14000
            Bass.BASS_FXSetParameters(fxEQ(9), b)

        Catch ex As Exception
        End Try
    End Sub

    Public Sub UpdateEQ(band As Integer, gain As Single)

        Dim b As BASS_DX8_PARAMEQ = New BASS_DX8_PARAMEQ()

        Try
            ' Reading the parameters first keeps each band's center and bandwidth, so only the
            ' gain is replaced.
            If Bass.BASS_FXGetParameters(fxEQ(band), b) Then
                b.fGain = gain
                Bass.BASS_FXSetParameters(fxEQ(band), b)
            End If
        Catch

        End Try
    End Sub

    Public Sub UpdatePAN(value As Single)

        Dim balancevalue As Single

        Try
            ' The value is scaled to a tenth, so a setting of 50 gives 5.0.
            balancevalue = value / 100.0F * 10.0F
            Bass.BASS_ChannelSetAttribute(qstrm, BASSAttribute.BASS_ATTRIB_PAN, balancevalue)
        Catch

        End Try
    End Sub

    Public Sub UpdatePreamp(value As Single)

        Dim preampvalue As Single

        Try
            ' The same tenth scaling as in UpdatePAN, so a setting of 30 gives 3.0.
            preampvalue = value / 100.0F * 10.0F
            Bass.BASS_ChannelSetAttribute(qstrm, BASSAttribute.BASS_ATTRIB_VOLDSP, preampvalue)
        Catch

        End Try
    End Sub

End Module
