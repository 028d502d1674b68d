' Stand-in for the HIRA DUR (the national drug-utilisation review service) client: the types the order
' screens declare their DUR fields with, and the cancel of prescriptions already sent. There is no DUR
' service here: the cancel of a term only records what would be sent in durcancel and succeeds.
Imports pelnodexModCommon

Namespace pelnodexModCommon

    Public Module modHiraDur

        ''' <summary>
        ''' Cancels at DUR the prescriptions of chart (unit saup, weibgu) from symd to eymd; perDoctor 0
        ''' sends one cancel per doctor room, 1 one for the unit. Records the cancel and gives True.
        ''' </summary>
        Public Function HIRADUR2Cancel(user As pelnodexVarSetup.clsVarSetup.userRecord, saup As String, weibgu As String, chart As String,
                                       symd As String, eymd As String, perDoctor As Integer) As Boolean
            DpExecute(myCon, "INSERT INTO durcancel (dc_saup, dc_weibgu, dc_chart, dc_symd, dc_eymd, dc_perdoctor, dc_user, dc_date) " &
                             "VALUES (@Saup, @Weibgu, @Chart, @Symd, @Eymd, @PerDoctor, @User, DATE_FORMAT(NOW(), '%Y%m%d%H%i%s'))",
                      New With {.Saup = saup & "", .Weibgu = weibgu & "", .Chart = chart & "", .Symd = symd & "", .Eymd = eymd & "",
                                .PerDoctor = perDoctor, .User = If(user Is Nothing, "", user.ID)}, WSREC.DBDir)
            Return True
        End Function

    End Module

End Namespace

Namespace HiraDur

    ''' <summary>A connection to the DUR service.</summary>
    Public Interface IHIRAClient
    End Interface

    ''' <summary>A prescription sent for review.</summary>
    Public Interface IHIRAPrescription
    End Interface

    ''' <summary>The review's answer.</summary>
    Public Interface IHIRAResultSet
    End Interface

End Namespace
