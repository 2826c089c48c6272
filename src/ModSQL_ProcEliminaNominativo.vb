Module ModSQL_ProcEliminaNominativo
    'questa procedura realizza la cancellazione di un nominativo in TabAnagrafica, nonchè la cancellazione delle tabelle associate

    'OK 1° cancella in cascata le eventuali sedi di anagrafica secondaria (Indirizzi di spedizione)
    'OK 2° Cancella la tabella promemoria con IDAnagrafica corrispondente (Address Book note)
    'OK 5° cancella le banche associate al nominativo
    'OK 6° cancella i pagamenti associati al nominativo
    'OK 7° infine cancella il nominativo (Address Book Anagrafica)

    Public Sub SQL_ProcEliminazioneNominativo(intIDAnagrafica As Integer)

        'Cancella tab Destinazione merce (Indirizzi di spedizione)
        'Cancella tab Promemoria Conti  (Address Book Note)
        'Cancella tabAnagrafica (Address book Anagrafica)

        SQL_EliminaDestinazioneMerceAssoc(intIDAnagrafica)
        ' The dependent rows (shipping destinations, reminders, banks and payments) are deleted
        ' before the ANAGRAFICA row, so none of them still refers to this IDAnagrafica when the
        ' contact itself is removed.
        SQL_EliminaPromemoriaContiAssoc(intIDAnagrafica)
        SQL_EliminaBancheAssoc(intIDAnagrafica)
        SQL_EliminaPagamentiAssoc(intIDAnagrafica)
        SQL_EliminaNominativo(intIDAnagrafica)

    End Sub

    ''' <summary>
    ''' Payments are deleted only in the local database; no web copy is touched.
    ''' </summary>
    Public Sub SQL_EliminaPagamentiAssoc(intIDAnagrafica As Integer)
        Dim strSQL As String = "DELETE FROM TabPagamenti " &
                                " WHERE IDAnagrafica = '" & intIDAnagrafica & "'"
        cl._sql_comando(strSQL)
    End Sub
    Public Sub SQL_EliminaBancheAssoc(intIDAnagrafica As Integer)
        Dim strSQL As String = "DELETE FROM TabBanche " &
                                " WHERE IDAnagrafica = '" & intIDAnagrafica & "'"
        cl._sql_comando(strSQL)

        ' In web mode the same DELETE is also sent to myServiceEvraLix. Any exception there is
        ' swallowed, so a web failure never undoes or stops the local delete, which has already
        ' run.
        If bitModalitàWeb = True Then

            Try
                'Se già inserite elimino anche il dato su SQL
                myServiceEvraLix._sql_comando(strSQL)

            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Removes every shipping destination of the contact locally and, in web mode, on the web copy,
    ''' where errors are ignored as they are for banks.
    ''' </summary>
    Public Sub SQL_EliminaDestinazioneMerceAssoc(intIDAnagrafica As Integer)
        Dim strSQL As String = "DELETE FROM DestinazioneMerce " &
                                " WHERE IDAnagrafica = '" & intIDAnagrafica & "'"
        cl._sql_comando(strSQL)

        If bitModalitàWeb = True Then

            Try
                'Se già inserite elimino anche il dato su SQL
                myServiceEvraLix._sql_comando(strSQL)

            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reminders are deleted only locally, with no web-mode step.
    ''' </summary>
    Public Sub SQL_EliminaPromemoriaContiAssoc(intIDAnagrafica As Integer)
        'Cancella tab Promemoria Conti  (Address Book Note)

        Dim strSQL As String = "DELETE FROM TabPromemoriaConti " &
                                " WHERE IDAnagrafica = '" & intIDAnagrafica & "'"
        cl._sql_comando(strSQL)
    End Sub
    ''' <summary>
    ''' Runs last in SQL_ProcEliminazioneNominativo. In web mode the delete is repeated on the web
    ''' copy, and any failure there is ignored.
    ''' </summary>
    Public Sub SQL_EliminaNominativo(intIDAnagrafica As Integer)
        'Cancella tabAnagrafica (Address book Anagrafica)

        Dim strSQL As String = "DELETE FROM ANAGRAFICA " &
                                " WHERE IDAnagrafica = '" & intIDAnagrafica & "'"
        cl._sql_comando(strSQL)

        If bitModalitàWeb = True Then

            Try
                'Se già inserite elimino anche il dato su SQL
                myServiceEvraLix._sql_comando(strSQL)

            Catch ex As Exception

            End Try
        End If

    End Sub
End Module
