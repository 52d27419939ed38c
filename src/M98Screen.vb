''' <summary>
''' Enables or locks the main form's option labels according to an access level of -1, 0 or 1, and
''' records that level for the rest of the program. Relabeling runs only when the level differs from
''' the one passed on the previous call, but the shared ZugriffsLevel is written on every call.
''' Because the remembered level starts at 0, a first call with 0 changes no label. Any other value
''' shows in the status label but matches no case, so no label changes. A locked label is greyed out
''' and disabled, and an unlocked one is enabled with a dark-on-grey look.
''' </summary>
Module M98Screen
    Public Const neustart_oder_nicht_verbunden_minus1 As Integer = -1
    Public Const verbunden_aber_kein_Level_0 As Integer = 0
    Public Const verbunden_und_ein_Level_1 As Integer = 1

    Public Sub Call_Bildschirm_Einstellen(level As Integer)
        ' Keeps the last level across calls so an unchanged level skips the label work.
        Static z As Integer
        If level <> z Then
            F99AppStatus.L_Level.Text = level
            Select Case level
                Case neustart_oder_nicht_verbunden_minus1
                    Call_Label_Sperren(F01Haupt.LRemote_Enable)
                    Call_Label_Sperren(F01Haupt.LOffset)
                    Call_Label_Sperren(F01Haupt.LFaktor)
                    Call_Label_Sperren(F01Haupt.LGrenzwertRelais)
                    Call_Label_Sperren(F01Haupt.LParameterListe)
                    Call_Label_Sperren(F01Haupt.LLogging)
                    Call_Label_Sperren(F01Haupt.LGraphicSetting)
                ' Connected without a level opens remote control, the parameter list, logging and
                ' graph settings, but keeps offset, factor and limit relay locked.
                Case verbunden_aber_kein_Level_0
                    Call_Label_Freigeben(F01Haupt.LRemote_Enable)
                    Call_Label_Sperren(F01Haupt.LOffset)
                    Call_Label_Sperren(F01Haupt.LFaktor)
                    Call_Label_Sperren(F01Haupt.LGrenzwertRelais)

                    Call_Label_Freigeben(F01Haupt.LParameterListe)
                    Call_Label_Freigeben(F01Haupt.LLogging)
                    Call_Label_Freigeben(F01Haupt.LGraphicSetting)
                Case verbunden_und_ein_Level_1
                    Call_Label_Freigeben(F01Haupt.LRemote_Enable)
                    Call_Label_Freigeben(F01Haupt.LOffset)
                    Call_Label_Freigeben(F01Haupt.LFaktor)
                    Call_Label_Freigeben(F01Haupt.LGrenzwertRelais)
                    Call_Label_Freigeben(F01Haupt.LParameterListe)
                    Call_Label_Freigeben(F01Haupt.LLogging)
                    Call_Label_Freigeben(F01Haupt.LGraphicSetting)
            End Select
        End If

        ' Both are set even when the level is unchanged, so ZugriffsLevel always holds the latest
        ' request.
        z = level
        ZugriffsLevel = level
    End Sub

    ''' <summary>
    ''' Locked look: transparent background, light blue text and no clicks.
    ''' </summary>
    Private Sub Call_Label_Sperren(L As Label)
        L.BackColor = Color.Transparent
        L.ForeColor = Color.SkyBlue
        L.Enabled = False
        L.BorderStyle = BorderStyle.None
    End Sub
    Private Sub Call_Label_Freigeben(L As Label)
        L.BackColor = Color.Gainsboro
        L.ForeColor = Color.Black
        L.Enabled = True
        L.BorderStyle = BorderStyle.None
    End Sub
End Module
