''' <summary>
''' Jobs D1/D2: customer and supplier registry (ANAGRAFICA).
''' </summary>
Public Class AnagraficaTests

    <Fact>
    Public Sub LimiteDemo_BloccaNuoviNominativiAlMassimo()
        Banco.Prepara()
        Try
            ObveVik.VariabiliGlobali.verDemoLimitIns = True
            While Banco.Conta("ANAGRAFICA") < ObveVik.VariabiliGlobali.numMaxInsVersDemo - 1
                Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale) VALUES ('TEST LIMITE DEMO')")
            End While
            Assert.False(ObveVik.ModSQL_ANAGRAFICA.LimiteMaxInserimentoSuperatoAnagrafica())
            Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale) VALUES ('TEST LIMITE DEMO')")
            Assert.True(ObveVik.ModSQL_ANAGRAFICA.LimiteMaxInserimentoSuperatoAnagrafica())
        Finally
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale = 'TEST LIMITE DEMO'")
        End Try
    End Sub

End Class
