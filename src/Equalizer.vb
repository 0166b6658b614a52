''' <summary>
''' Lets the user adjust ten equalizer bands, a balance and a preamp, sending each change to
''' ModuleEqualizer and saving it in My.Settings. Load copies the stored values into the controls
''' and their labels. The scroll handlers then forward each value, refresh its label and save it, in
''' that order. Effects_Click steps through a fixed ring of band presets keyed by the button's own
''' caption, and Reset_Click restores a flat state. Both set bar values in code and then call the
''' band scroll handler so the engine, labels and settings follow.
''' </summary>
Public Class Equalizer

    Private Sub Equalizer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Each stored value must lie within its bar's Minimum to Maximum, or the assignment
        ' throws. The form only mirrors settings here and sends nothing to ModuleEqualizer.
        TrackBar1.Value = My.Settings.eq1
        TrackBar2.Value = My.Settings.eq2
        TrackBar3.Value = My.Settings.eq3
        TrackBar4.Value = My.Settings.eq4
        TrackBar5.Value = My.Settings.eq5
        TrackBar6.Value = My.Settings.eq6
        TrackBar7.Value = My.Settings.eq7
        TrackBar8.Value = My.Settings.eq8
        TrackBar9.Value = My.Settings.eq9
        TrackBar10.Value = My.Settings.eq10

        ' Labels take the bar's integer value through an implicit conversion to text, so a value
        ' of -3 shows as "-3".
        Lab1.Text = TrackBar1.Value
        Lab2.Text = TrackBar2.Value
        Lab3.Text = TrackBar3.Value
        Lab4.Text = TrackBar4.Value
        Lab5.Text = TrackBar5.Value
        Lab6.Text = TrackBar6.Value
        Lab7.Text = TrackBar7.Value
        Lab8.Text = TrackBar8.Value
        Lab9.Text = TrackBar9.Value
        Lab10.Text = TrackBar10.Value

        Balance.Value = My.Settings.balance
        Preamp.Value = My.Settings.preamp
        LabelLR.Text = Balance.Value
        ' The preamp bar holds dB plus 10, so a value of 15 shows as 5dB and 6 shows as -4dB.
        LabelPreamp.Text = (Preamp.Value - 10) & "dB"

        ' The caption names the last preset applied, and Effects_Click uses it as the key for
        ' choosing the next one.
        Effects.Text = My.Settings.effects

    End Sub

    ''' <summary>
    ''' Wired to all ten band bars, so moving any one resends every band. UpdateEQ takes zero-based
    ''' indices, so TrackBar1 is band 0 and TrackBar10 is band 9.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll, TrackBar2.Scroll, TrackBar3.Scroll, TrackBar4.Scroll, TrackBar5.Scroll, TrackBar6.Scroll, TrackBar7.Scroll, TrackBar8.Scroll, TrackBar9.Scroll, TrackBar10.Scroll

        ModuleEqualizer.UpdateEQ(0, TrackBar1.Value)
        ModuleEqualizer.UpdateEQ(1, TrackBar2.Value)
        ModuleEqualizer.UpdateEQ(2, TrackBar3.Value)
        ModuleEqualizer.UpdateEQ(3, TrackBar4.Value)
        ModuleEqualizer.UpdateEQ(4, TrackBar5.Value)
        ModuleEqualizer.UpdateEQ(5, TrackBar6.Value)
        ModuleEqualizer.UpdateEQ(6, TrackBar7.Value)
        ModuleEqualizer.UpdateEQ(7, TrackBar8.Value)
        ModuleEqualizer.UpdateEQ(8, TrackBar9.Value)
        ModuleEqualizer.UpdateEQ(9, TrackBar10.Value)

        Lab1.Text = TrackBar1.Value
        Lab2.Text = TrackBar2.Value
        Lab3.Text = TrackBar3.Value
        Lab4.Text = TrackBar4.Value
        Lab5.Text = TrackBar5.Value
        Lab6.Text = TrackBar6.Value
        Lab7.Text = TrackBar7.Value
        Lab8.Text = TrackBar8.Value
        Lab9.Text = TrackBar9.Value
        Lab10.Text = TrackBar10.Value

        ' Saving here means that when Effects_Click and Reset_Click call this handler, the bands
        ' they set are also saved.
        My.Settings.eq1 = TrackBar1.Value
        My.Settings.eq2 = TrackBar2.Value
        My.Settings.eq3 = TrackBar3.Value
        My.Settings.eq4 = TrackBar4.Value
        My.Settings.eq5 = TrackBar5.Value
        My.Settings.eq6 = TrackBar6.Value
        My.Settings.eq7 = TrackBar7.Value
        My.Settings.eq8 = TrackBar8.Value
        My.Settings.eq9 = TrackBar9.Value
        My.Settings.eq10 = TrackBar10.Value

    End Sub

    ''' <summary>
    ''' Balance is sent, shown and stored as the raw bar value, with no offset, unlike the preamp.
    ''' </summary>
    Private Sub Balance_Scroll(sender As Object, e As EventArgs) Handles Balance.Scroll

        ModuleEqualizer.UpdatePAN(Balance.Value)
        LabelLR.Text = Balance.Value
        My.Settings.balance = Balance.Value

    End Sub


    Private Sub Preamp_Scroll(sender As Object, e As EventArgs) Handles Preamp.Scroll

        ModuleEqualizer.UpdatePreamp(Preamp.Value)
        ' Uses the same offset of 10 as on load, so a value of 7 gives -3dB.
        LabelPreamp.Text = (Preamp.Value - 10) & "dB"
        My.Settings.preamp = Preamp.Value

    End Sub

    ''' <summary>
    ''' Each click applies the next preset in the ring No Effects, POP, ROCK, Piano, Latin,
    ''' Electronic, Acoustic and back to flat bands. The case matches the caption now shown, then
    ''' sets the bands and preamp for the caption it writes next.
    ''' </summary>
    Private Sub Effects_Click(sender As Object, e As EventArgs) Handles Effects.Click

        Select Case Effects.Text
            Case "No Effects"

                TrackBar1.Value = -4
                TrackBar2.Value = -3
                TrackBar3.Value = -2
                TrackBar4.Value = -1
                TrackBar5.Value = 0
                TrackBar6.Value = 0
                TrackBar7.Value = -1
                TrackBar8.Value = -2
                TrackBar9.Value = -3
                TrackBar10.Value = -5
                ' The caption written here is the key the next click matches. The preamp label
                ' text is typed by hand and has to equal the value minus 10, here 15 giving 5dB.
                Effects.Text = "POP"
                ModuleEqualizer.UpdatePreamp(15)
                LabelPreamp.Text = "5dB"
                My.Settings.preamp = 15
                Preamp.Value = 15

            Case "POP"

                TrackBar1.Value = 4
                TrackBar2.Value = 3
                TrackBar3.Value = 2
                TrackBar4.Value = 1
                TrackBar5.Value = 0
                TrackBar6.Value = 0
                TrackBar7.Value = 1
                TrackBar8.Value = 2
                TrackBar9.Value = 3
                TrackBar10.Value = 5
                Effects.Text = "ROCK"
                ModuleEqualizer.UpdatePreamp(6)
                LabelPreamp.Text = "-4dB"
                My.Settings.preamp = 6
                Preamp.Value = 6

            Case "ROCK"

                TrackBar1.Value = 2
                TrackBar2.Value = 1
                TrackBar3.Value = 0
                TrackBar4.Value = 2
                TrackBar5.Value = 2
                TrackBar6.Value = 1
                TrackBar7.Value = 3
                TrackBar8.Value = 4
                TrackBar9.Value = 2
                TrackBar10.Value = 3
                Effects.Text = "Piano"
                ModuleEqualizer.UpdatePreamp(6)
                LabelPreamp.Text = "-4dB"
                My.Settings.preamp = 6
                Preamp.Value = 6

            Case "Piano"

                TrackBar1.Value = 4
                TrackBar2.Value = 2
                TrackBar3.Value = 0
                TrackBar4.Value = 0
                TrackBar5.Value = -1
                TrackBar6.Value = -1
                TrackBar7.Value = -1
                TrackBar8.Value = 0
                TrackBar9.Value = 2
                TrackBar10.Value = 5
                Effects.Text = "Latin"
                ModuleEqualizer.UpdatePreamp(6)
                LabelPreamp.Text = "-4dB"
                My.Settings.preamp = 6
                Preamp.Value = 6

            Case "Latin"

                TrackBar1.Value = 4
                TrackBar2.Value = 3
                TrackBar3.Value = 1
                TrackBar4.Value = 0
                TrackBar5.Value = -1
                TrackBar6.Value = 2
                TrackBar7.Value = 1
                TrackBar8.Value = 2
                TrackBar9.Value = 4
                TrackBar10.Value = 5
                Effects.Text = "Electronic"
                ModuleEqualizer.UpdatePreamp(7)
                LabelPreamp.Text = "-3dB"
                My.Settings.preamp = 7
                Preamp.Value = 7

            Case "Electronic"

                TrackBar1.Value = 4
                TrackBar2.Value = 4
                TrackBar3.Value = 3
                TrackBar4.Value = 1
                TrackBar5.Value = 2
                TrackBar6.Value = 2
                TrackBar7.Value = 3
                TrackBar8.Value = 4
                TrackBar9.Value = 3
                TrackBar10.Value = 1
                Effects.Text = "Acoustic"
                ModuleEqualizer.UpdatePreamp(5)
                LabelPreamp.Text = "-5dB"
                My.Settings.preamp = 5
                Preamp.Value = 5

            ' Any caption not listed falls here and returns to flat bands with preamp 10, which
            ' reads 0dB. That includes "Acoustic", written by the case above, and any unexpected
            ' stored text.
            Case Else

                TrackBar1.Value = 0
                TrackBar2.Value = 0
                TrackBar3.Value = 0
                TrackBar4.Value = 0
                TrackBar5.Value = 0
                TrackBar6.Value = 0
                TrackBar7.Value = 0
                TrackBar8.Value = 0
                TrackBar9.Value = 0
                TrackBar10.Value = 0
                Effects.Text = "No Effects"
                ModuleEqualizer.UpdatePreamp(10)
                LabelPreamp.Text = "0dB"
                My.Settings.preamp = 10
                Preamp.Value = 10

        End Select

        ' Storing the caption lets Load restore it, so the ring resumes from the same point.
        My.Settings.effects = Effects.Text

        ' Setting Value in code does not raise the Scroll event, so the handler is called
        ' directly. It sends the new bands to ModuleEqualizer, refreshes the band labels and saves
        ' the bands. Without it the engine would keep the old bands.
        TrackBar1_Scroll(sender, e)

    End Sub

    ''' <summary>
    ''' Returns the bands to 0, the balance to 0 and the preamp to 10, which reads 0dB. It also sets
    ''' the caption so that the next Effects click applies the POP bands.
    ''' </summary>
    Private Sub Reset_Click(sender As Object, e As EventArgs) Handles Reset.Click

        TrackBar1.Value = 0
        TrackBar2.Value = 0
        TrackBar3.Value = 0
        TrackBar4.Value = 0
        TrackBar5.Value = 0
        TrackBar6.Value = 0
        TrackBar7.Value = 0
        TrackBar8.Value = 0
        TrackBar9.Value = 0
        TrackBar10.Value = 0

        ModuleEqualizer.UpdatePAN(0)
        LabelLR.Text = 0
        My.Settings.balance = 0
        Balance.Value = 0

        ' Preamp value 10 is the bar position that shows as 0dB.
        ModuleEqualizer.UpdatePreamp(10)
        LabelPreamp.Text = "0dB"
        My.Settings.preamp = 10
        Preamp.Value = 10

        Effects.Text = "No Effects"
        My.Settings.effects = "No Effects"

        ' Needed for the same reason as in Effects_Click: the bar assignments above raise no
        ' Scroll, so this call sends and saves the zeroed bands.
        TrackBar1_Scroll(sender, e)

    End Sub

End Class
