Module ModSQL_NumSecondariaDoc

    ''' <summary>
    ''' Returns the trimmed Descrizione of the default numbering for a document type: the type picks
    ''' which default numbering ID to read, and DS_TabNum loads the rows for that ID.
    ''' </summary>
    Public Function SQL_NumerazionePredef(intTipoDoc As Integer) As String
        Dim SQLnomeNumerazionePredef As String = Nothing
        Dim SQLintIDNumerazionePredef As Integer
        'Determina la numerazione predef.
        Select Case intTipoDoc
            Case 1 : SQLintIDNumerazionePredef = SQL_intNumerazPredefDDT()
            ' Types 2 and 7 share the same default, and a type not listed here leaves the ID at 0.
            Case 2, 7 : SQLintIDNumerazionePredef = SQL_intNumerazPredefFV()
            Case 4 : SQLintIDNumerazionePredef = cl._sqlScalar_int("SELECT IDNumPredefOrdAcq FROM TAB_PARAMETRI", Nothing)
            Case 5 : SQLintIDNumerazionePredef = cl._sqlScalar_int("SELECT IDNumPredefOrdV FROM TAB_PARAMETRI", Nothing)
            Case 6 : SQLintIDNumerazionePredef = SQL_intNumerazPredefPREV()
            Case 12 : SQLintIDNumerazionePredef = SQL_intNumerazPredefNC()
            Case 8 : SQLintIDNumerazionePredef = SQL_intNumerazPredefVB()
        End Select

        ' If several rows come back, the last row's Descrizione wins; with no rows the result
        ' stays Nothing.
        For i = 0 To DS_TabNum(SQLintIDNumerazionePredef).Tables(0).Rows.Count - 1
            'il nome della numerazione
            SQLnomeNumerazionePredef = Trim(DS_TabNum(SQLintIDNumerazionePredef).Tables(0).Rows(i).Item("Descrizione"))
        Next
        Return SQLnomeNumerazionePredef

    End Function

End Module
