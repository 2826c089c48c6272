Partial Public Class ClScrittureContabili

    ''' <summary>
    ''' Brings the accounting schema of the database up to date and is written to be called
    ''' repeatedly. Each structural step is guarded by a check for the table or column it creates,
    ''' so that step runs only once. The code from 500 to the end runs on every call, except the
    ''' column creation at 518. The order matters: the level tables come first, Tab_TipoConto must
    ''' be renamed before the new one is built, and the closing lookups read accounts the migration
    ''' created.
    ''' </summary>
    Public Sub Update_Contabilità()

        ' The code treats 0 as meaning the table is absent, so creation and seed rows run only on
        ' the first pass. If an insert fails after the CREATE succeeded, later calls see the table
        ' and skip the whole block, and the missing rows are never added.
        If verificaEsistTabellaInDB("PianoConti_B") = 0 Then
            ' ID_B is a plain INT key without IDENTITY, so every seed row supplies its own number.
            ' PianoConti_C points to these numbers through its own ID_B column, and no foreign key
            ' is declared, so they must not be renumbered. ID_A holds one of three group codes as
            ' text.
            Dim sql As String = "CREATE TABLE PianoConti_B ( [ID_B] INT PRIMARY KEY NOT NULL, [LivelloB] [nvarchar](200) NULL, [ID_A] [nvarchar](10) NULL) "
            Dim ds As New DataSet()
            ' Every table this method creates is built by passing the CREATE TABLE text to
            ' _DataSet in the same way, here and at 36, 121, 363, 418 and 425.
            cl._DataSet(sql, "Information_SCHEMA.tables")

            ' Rows 1 to 4 carry group code 'PA' and are lettered A) to D). The next groups use
            ' 'PP' for 5 to 9 and 'EC' for 10 to 13, so the letters restart in each group while
            ' ID_B keeps counting.
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (1, N'A) CREDITI VERSO SOCI PER VERSAMENTI ANCORA DOVUTI', N'PA')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (2, N'B) IMMOBILIZZAZIONI', N'PA')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (3, N'C) ATTIVO CIRCOLANTE', N'PA')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (4, N'D) Ratei e Risconti attivi', N'PA')")

            ' Second group, ID_B 5 to 9 under 'PP', lettered A) to E). PianoConti_C rows 12 to 45
            ' hang under these five rows.
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (5, N'A) PATRIMONIO NETTO', N'PP')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (6, N'B) FONDI PER RISCHI E ONERI', N'PP')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (7, N'C) TRATTAMENTO DI FINE RAPPORTO DI LAVORO SUBORDINATO', N'PP')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (8, N'D) DEBITI', N'PP')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (9, N'E) Ratei e Risconti passivi', N'PP')")

            ' Third group, ID_B 10 to 13 under 'EC'. PianoConti_C rows 46 to 67 point to these
            ' four.
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (10, N'A) VALORE DELLA PRODUZIONE', N'EC')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (11, N'B) COSTI DELLA PRODUZIONE', N'EC')")
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (12, N'C) PROVENTI E ONERI FINANZIARI', N'EC')")
            ' This label contains apostrophes, so it is passed through Apici before being
            ' concatenated into the statement. The other literals either contain no apostrophe or
            ' double it inline, as at 113.
            cl._sql_comando("INSERT [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (13, N'" & Apici("D) RETTIFICHE DI VALORE DI ATTIVITA' E PASSIVITA' FINANZIARIE") & "', N'EC')")

        End If

        ' Second level of the chart, guarded the same way. Each row's ID_B must be one of the
        ' values 1 to 13 seeded above. The database does not enforce this, so the link rests only
        ' on the literals below.
        If verificaEsistTabellaInDB("PianoConti_C") = 0 Then
            ' ID_C is again an explicit INT key. The parent link ID_B is int on both sides, while
            ' the group code on the first level stays text.
            Dim sql As String = "CREATE TABLE PianoConti_C ( [ID_C] INT PRIMARY KEY NOT NULL, [LivelloC] [nvarchar](200) NULL, [ID_B] [int] NULL) "
            Dim ds As New DataSet()
            cl._DataSet(sql, "Information_SCHEMA.tables")

            ' Rows are listed grouped by parent: ID_C 1 under B 1, 2 to 4 under B 2, 5 to 8 under
            ' B 3, and 9 to 11 under B 4.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (1, N'Crediti verso soci per versamenti ancora dovuti', 1)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (2, N'I - Immobilizzazioni immateriali', 2)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (3, N'II - Immobilizzazioni materiali', 2)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (4, N'III - Immobilizzazioni finanziarie', 2)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (5, N'I) Rimanenze', 3)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (6, N'II) Crediti', 3)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (7, N'III - Attività finanziarie che non costituiscono immobilizzazioni', 3)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (8, N'IV - Disponibilità liquide', 3)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (9, N'- Ratei attivi', 4)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (10, N'- Risconti attivi', 4)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (11, N'- Risconti pluriennali', 4)")

            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (12, N'I - Capitale', 5)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (13, N'II - Riserva da soprapprezzo delle azioni', 5)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (14, N'III - Riserve di rivalutazione', 5)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (15, N'IV - Riserva legale', 5)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (16, N'V - Riserve statutarie', 5)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (17, N'VI - Altre riserve, distintamente indicate', 5)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (18, N'VII - Riserva per operazioni di copertura dei flussi finanziari attesi', 5)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (19, N'VIII - Utili (perdite) portati a nuovo', 5)")
            ' The apostrophe in this label is handled through Apici, as at 29.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (20, N'" & Apici("IX - Utile (perdita) dell'esercizio") & "', 5)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (21, N'X - Riserva negativa per azioni proprie in portafoglio', 5)")

            ' ID_C 22 to 25 belong to B 6.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (22, N'1) Per trattamento di quiescenza e obblighi simili', 6)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (23, N'2) Per imposte, anche differite', 6)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (24, N'3) Strumenti finanziari derivati passivi', 6)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (25, N'4) Altri', 6)")

            ' ID_C 26 and 27 belong to B 7.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (26, N'- Fondo T.F.R.', 7)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (27, N'- Altri fondi', 7)")

            ' ID_C 28 to 42 belong to B 8. The '11-bis' row takes its own ID, 39, so from there on
            ' the ID is one more than the label offset would suggest. For example, '12) Debiti
            ' tributari' is ID_C 40, not 39.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (28, N'1) Obbligazioni', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (29, N'2) Obbligazioni convertibili', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (30, N'3) Debiti verso soci per finanziamenti', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (31, N'4) Debiti verso banche', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (32, N'5) Debiti verso altri finanziatori', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (33, N'6) Acconti', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (34, N'7) Debiti verso fornitori', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (35, N'8) Debiti rappresentati da titoli di credito', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (36, N'9) Debiti verso imprese controllate', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (37, N'10) Debiti verso imprese collegate', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (38, N'11) Debiti verso controllanti', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (39, N'11-bis) Debiti verso imprese sottoposte al controllo delle controllanti', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (40, N'12) Debiti tributari', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (41, N'13) Debiti verso istituti di previdenza e di sicurezza sociale', 8)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (42, N'14) Altri debiti', 8)")

            ' ID_C 43 to 45 belong to B 9, the last parent in the 'PP' group.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (43, N'- Ratei passivI', 9)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (44, N'- Risconti passivi', 9)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (45, N'- Risconti pluriennali', 9)")

            ' ID_C 46 to 50 belong to B 10. The label numbers 1) to 5) continue in the following
            ' groups as 6) up to 21), while each group's ID_B changes.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (46, N'1) Ricavi delle vendite e delle prestazioni', 10)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (47, N'2) Variazione delle rimanenze di prodotti in corso di lavorazione, semilavorati e finiti', 10)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (48, N'3) Variazioni dei lavori in corso su ordinazione', 10)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (49, N'4) Incrementi di immobilizzazioni per lavori interni', 10)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (50, N'5) Altri ricavi e proventi', 10)")

            ' ID_C 51 to 59 belong to B 11.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (51, N'6) Per materie prime, sussidiarie, di consumo e merci', 11)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (52, N'7) Per servizi', 11)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (53, N'8) Per godimento di beni di terzi', 11)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (54, N'9) Per il personale', 11)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (55, N'10) Ammortamenti e svalutazioni:', 11)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (56, N'11) Variazione delle rimanenze di materie prime, sussidiarie, di consumo e merci', 11)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (57, N'12) Accantonamenti per rischi', 11)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (58, N'13) Altri accantonamenti', 11)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (59, N'14) Oneri diversi di gestione', 11)")

            ' ID_C 60 to 63 belong to B 12.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (60, N'15) Proventi da partecipazioni', 12)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (61, N'16) Altri proventi finanziari', 12)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (62, N'17) Interessi e altri oneri finanziari', 12)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (63, N'17-bis) Utili e perdite su cambi', 12)")

            ' ID_C 64 and 65 belong to B 13.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (64, N'18) Rivalutazioni', 13)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (65, N'19) Svalutazioni', 13)")

            ' Rows 66 and 67 also carry ID_B 13, so any query by parent lists them under the same
            ' first-level row as 64 and 65. The apostrophe here is doubled inline, which is the
            ' T-SQL escape, instead of going through Apici.
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (66, N'20) Imposte sul reddito dell''esercizio, correnti, differite e anticipate', 13)")
            cl._sql_comando("INSERT [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (67, N'21) UTILE (PERDITA) D''ESERCIZIO', 13)")

        End If

        ' Third level, guarded the same way. Each row's ID_C must match an ID_C seeded at 38 to
        ' 114.
        If verificaEsistTabellaInDB("PianoConti_D") = 0 Then
            ' As at 11 and 34, the key is supplied by each row. The text column allows up to 200
            ' characters, enough for the longest labels below.
            Dim sql As String = "CREATE TABLE PianoConti_D ( [ID_D] INT PRIMARY KEY NOT NULL, [LivelloD] [nvarchar](200) NULL, [ID_C] [int] NULL) "
            Dim ds As New DataSet()
            cl._DataSet(sql, "Information_SCHEMA.tables")

            ' A full path is traced through the three parent columns. For example, D 64 'Riserva
            ' straordinaria' has ID_C 17, which is C 17 'VI - Altre riserve'. That row has ID_B 5,
            ' which is B 5 'A) PATRIMONIO NETTO' in group 'PP'.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (1, N'Parte richiamata', 1)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (2, N'Parte da richiamare', 1)")

            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (3, N'1) Costi di impianto e di ampliamento', 2)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (4, N'2) Costi di sviluppo', 2)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (5, N'3) Diritti di brevetto industriale e diritti di utilizzazione delle opere dell''ingegno', 2)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (6, N'4) Concessioni, licenze, marchi e diritti simili', 2)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (7, N'5) Avviamento', 2)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (8, N'6) Immobilizzazioni in corso e acconti', 2)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (9, N'7) Altre', 2)")

            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (10, N'1) Terreni e fabbricati', 3)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (11, N'2) Impianti e macchinario', 3)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (12, N'3) Attrezzature industriali e commerciali', 3)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (13, N'4) Altri beni', 3)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (14, N'5) Immobilizzazioni in corso e acconti', 3)")

            ' C 4 has the most varied children, D 15 to 31. Nested numbering such as 1.a, 2.a.1
            ' and 3 is flattened into one level, and only the label keeps the structure.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (15, N'1.a) Partecipazioni in imprese controllate', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (16, N'1.b) Partecipazioni in imprese collegate', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (17, N'1.c) Partecipazioni in imprese controllanti', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (18, N'1.d) Partecipazioni in imprese sottoposte al controllo delle controllanti', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (19, N'1.d-bis) Partecipazioni in altre imprese', 4)")

            ' Each credit appears twice, as two rows, split by the label text into 'entro' and
            ' 'oltre es. successivo'. For example, 2.a.1 is D 20 and 2.a.2 is D 21, both under C
            ' 4.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (20, N'2.a.1) Crediti verso imprese controllate (entro es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (21, N'2.a.2) Crediti verso imprese controllate (oltre es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (22, N'2.b.1) Crediti verso imprese collegate (entro es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (23, N'2.b.2) Crediti verso imprese collegate (oltre es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (24, N'2.c.1) Crediti verso controllanti (entro es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (25, N'2.c.2) Crediti verso controllanti (oltre es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (26, N'2.d.1) Crediti verso Imprese sottoposte al controllo delle controllanti (entro es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (27, N'2.d.2) Crediti verso Imprese sottoposte al controllo delle controllanti (oltre es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (28, N'2.d-bis.1) Crediti verso altri (entro es. successivo)', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (29, N'2.d-bis.2) Crediti verso altri (oltre es. successivo)', 4)")

            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (30, N'3) Altri titoli', 4)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (31, N'4) Strumenti finanziari derivati attivi', 4)")

            ' D 32 to 37 belong to C 5.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (32, N'1) Materie prime, sussidiarie e di consumo', 5)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (33, N'2) Prodotti in corso di lavorazione e semilavorati', 5)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (34, N'3) Lavori in corso su ordinazione', 5)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (35, N'4) Prodotti finiti e merci', 5)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (36, N'5) Acconti', 5)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (37, N'Immobilizzazioni materiali destinate alla vendita', 5)")

            ' D 38 to 52 belong to C 6. The 'bis', 'ter' and 'quater' items again each take their
            ' own consecutive ID.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (38, N'1.a) Crediti verso clienti (entro es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (39, N'1.b) Crediti verso clienti (oltre es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (40, N'2.a) Crediti verso imprese controllate (entro es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (41, N'2.b) Crediti verso imprese controllate (oltre es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (42, N'3.a) Crediti verso imprese collegate (entro es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (43, N'3.b) Crediti verso imprese collegate (oltre es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (44, N'4.a) Crediti verso controllanti (entro es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (45, N'4.b) Crediti verso controllanti (oltre es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (46, N'5.a) Crediti verso Imprese sottoposte al controllo delle controllanti (entro es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (47, N'5.b) Crediti verso Imprese sottoposte al controllo delle controllanti (oltre es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (48, N'5-bis.a) Crediti tributari (entro es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (49, N'5-bis.b) Crediti tributari (oltre es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (50, N'5-ter) Crediti per imposte anticipate', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (51, N'5-quater.a) Crediti verso altri (entro es. successivo)', 6)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (52, N'5-quater.b) Crediti verso altri (oltre es. successivo)', 6)")

            ' D 53 to 60 belong to C 7.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (53, N'1) Partecipazioni in imprese controllate', 7)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (54, N'2) Partecipazioni in imprese collegate', 7)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (55, N'3) Partecipazioni in imprese controllanti', 7)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (56, N'3-bis) Partecipazioni in imprese sottoposte al controllo delle controllanti', 7)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (57, N'4) Altre partecipazioni', 7)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (58, N'5) Strumenti finanziari derivati attivi', 7)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (59, N'6) Altri titoli', 7)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (60, N'Attività finanziarie per la gestione accentrata della tesoreria', 7)")

            ' D 61 to 63 belong to C 8.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (61, N'1) Depositi bancari e postali', 8)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (62, N'2) Assegni', 8)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (63, N'3) Danaro e valori in cassa', 8)")

            ' The parent jumps from C 8 to C 17, so C 9 to C 16 get no third-level rows and remain
            ' leaves at the second level. D 64 to 76 belong to C 17.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (64, N'Riserva straordinaria', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (65, N'Riserva da deroghe ex art. 2423 Codice Civile', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (66, N'Riserva azioni (quote) della società controllante', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (67, N'Riserva da rivalutazione delle partecipazioni', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (68, N'Versamenti in conto aumento di capitale', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (69, N'Versamenti in conto futuro aumento di capitale', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (70, N'Versamenti in conto capitale', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (71, N'Versamenti a copertura perdite', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (72, N'Riserva da riduzione capitale sociale', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (73, N'Riserva avanzo di fusione', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (74, N'Riserva per utili su cambi non realizzati', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (75, N'Riserva da conguaglio utili in corso', 17)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (76, N'Varie altre riserve', 17)")

            ' D 77 to 81 belong to C 25. C 22 to 24 have no children.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (77, N'- Fondi rischi', 25)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (78, N'- Fondi per oneri', 25)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (79, N'- Altri fondi', 25)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (80, N'- Fondo operazioni a premio', 25)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (81, N'- Fondo concorsi a premio', 25)")

            ' D 82 to 87 belong to C 46, the first parent in the 'EC' group.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (82, N'- Corrispettivi cessioni di beni', 46)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (83, N'- Corrispettivi prestazioni di servizi', 46)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (84, N'- Corrispettivi cessione materie prime, sussidiarie, semilavorati', 46)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (85, N'- (Rettifiche ricavi per resi su vendite)', 46)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (86, N'- (Rettifiche ricavi per sconti e abbuoni su vendite)', 46)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (87, N'- (Rettifiche ricavi per premi su vendite)', 46)")

            ' D 88 to 93 belong to C 47, and opening and closing rows alternate.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (88, N'- (Rimanenze iniziali di prodotti in corso di lavorazione)', 47)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (89, N'- Rimanenze finali dei prodotti in corso di lavorazione', 47)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (90, N'- (Rimanenze iniziali semilavorati)', 47)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (91, N'- Rimanenze finali semilavorati', 47)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (92, N'- (Rimanenze iniziali di prodotti finiti)', 47)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (93, N'- Rimanenze finali di prodotti finiti', 47)")

            ' D 94 and 95 belong to C 48.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (94, N'a) (Rimanenze iniziali)', 48)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (95, N'b) Rimanenze finali', 48)")

            ' D 96 to 104 belong to C 49.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (96, N'- Fabbricati', 49)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (97, N'- Impianti e macchinari', 49)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (98, N'- Attrezzature industriali e commerciali', 49)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (99, N'- Altri beni', 49)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (100, N'- Costi di impianto e ampliamento', 49)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (101, N'- Costi di ricerca sviluppo e pubblicità', 49)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (102, N'- Diritti di brevetto industriale e diritti di utilizzazione di opere dell''ingegno', 49)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (103, N'- Concessioni, licenze, marchi, diritti simili', 49)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (104, N'- Altri incrementi delle immobilizzazioni immateriali', 49)")

            ' D 105 and 106 belong to C 50.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (105, N'Contributi in conto esercizio', 50)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (106, N'Altri', 50)")

            ' C 51 has a single child, D 107.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (107, N'- Materie prime', 51)")

            ' D 108 to 134 all belong to C 52, the largest group in the table.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (108, N'- Servizi per acquisti', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (109, N'- Trasporti', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (110, N'- Magazzinaggio', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (111, N'- Lavorazioni esterne', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (112, N'- Energia elettrica', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (113, N'- Gas', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (114, N'- Acqua', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (115, N'- Spese di manutenzione e riparazione', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (116, N'- Servizi e consulenze tecniche', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (117, N'- Compensi agli amministratori', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (118, N'- Compensi a sindaci e revisori', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (119, N'- Prestazioni assimilate al lavoro dipendente', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (120, N'- Provvigioni passive', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (121, N'- Pubblicità', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (122, N'- Spese e consulenze legali', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (123, N'- Consulenze fiscali, amministrative e commerciali', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (124, N'- Spese telefoniche', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (125, N'- Servizi da imprese finanziarie e banche di natura non finanziaria', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (126, N'- Assicurazioni', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (127, N'- Spese di rappresentanza', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (128, N'- Spese di viaggio e trasferta', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (129, N'- Personale distaccato presso l''impresa', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (130, N'- Spese di aggiornamento, formazione e addestramento', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (131, N'- Acc.to fondo indennità cessazione rapporti agenzia e suppletiva clientela', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (132, N'- Acc.to fondo indennità cessazione rapporti collaborazione coordinata e continuativa', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (133, N'- Accantonamenti a fondi rischi e oneri da attività caratteristica e accessoria', 52)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (134, N'- Altri Servizi', 52)")

            ' D 135 to 138 belong to C 53. The '- Altri' label recurs elsewhere with a different
            ' parent.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (135, N'- Affitti e locazioni', 53)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (136, N'- Canoni di leasing beni mobili', 53)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (137, N'- Royalties, diritti d''autore e brevetti', 53)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (138, N'- Altri', 53)")

            ' D 139 to 143 belong to C 54.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (139, N'a) Salari e stipendi', 54)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (140, N'b) Oneri sociali', 54)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (141, N'c) Trattamento di fine rapporto', 54)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (142, N'd) Trattamento di quiescenza e simili', 54)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (143, N'e) Altri costi per il personale', 54)")

            ' D 144 to 147 belong to C 55.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (144, N'a) Ammortamento delle immobilizzazioni immateriali', 55)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (145, N'b) Ammortamento delle immobilizzazioni materiali', 55)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (146, N'c) Altre svalutazioni delle immobilizzazioni', 55)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (147, N'd) Svalutazione crediti attivo circolante e disponibilità liquide', 55)")

            ' D 148 and 149 belong to C 58. C 56 and C 57 get no children.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (148, N'- Accantonamenti rilevanti IRAP', 58)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (149, N'- Accantonamenti non rilevanti IRAP', 58)")

            ' D 150 to 161 belong to C 59.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (150, N'- Imposte di bollo', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (151, N'- ICI/IMU', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (152, N'- Imposta di registro', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (153, N'- IVA indetraibile', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (154, N'- Diritti camerali', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (155, N'- Perdite su crediti', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (156, N'- Abbonamenti riviste, giornali ...', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (157, N'- Mensa aziendale', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (158, N'- Oneri di utilità sociale', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (159, N'- Sopravvenienze e insussistenze passive', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (160, N'- Minusvalenze di natura non finanziaria', 59)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (161, N'- Altri oneri di gestione', 59)")

            ' D 162 to 166 belong to C 60.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (162, N'Da imprese controllate', 60)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (163, N'Da imprese collegate', 60)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (164, N'Da imprese controllanti', 60)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (165, N'Da imprese sottoposte al controllo delle controllanti', 60)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (166, N'Altri', 60)")

            ' D 167 to 178 belong to C 61.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (167, N'a.1) Da crediti iscritti nelle immobilizzazioni da imprese controllate', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (168, N'a.2) Da crediti iscritti nelle immobilizzazioni da imprese collegate', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (169, N'a.3) Da crediti iscritti nelle immobilizzazioni da imprese controllanti', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (170, N'a.4) Da crediti iscritti nelle immobilizzazioni da imprese sottoposte al controllo delle controllanti', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (171, N'a.5) Da crediti iscritti nelle immobilizzazioni - Altri', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (172, N'b) Da titoli iscritti nelle immobilizzazioni che non costituiscono partecipazioni', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (173, N'c) Da titoli iscritti nell''attivo circolante che non costituiscono partecipazioni', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (174, N'd.1) Proventi diversi dai precedenti da imprese controllate', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (175, N'd.2) Proventi diversi dai precedenti da imprese collegate', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (176, N'd.3) Proventi diversi dai precedenti da imprese controllanti', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (177, N'd.4) Proventi diversi dai precedenti da imprese sottoposte al controllo delle controllanti', 61)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (178, N'd.5) Proventi diversi dai precedenti - Altri', 61)")

            ' D 179 to 183 belong to C 62.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (179, N'- verso imprese controllate', 62)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (180, N'- verso imprese collegate', 62)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (181, N'- verso imprese controllanti', 62)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (182, N'- verso  imprese sottoposte al controllo delle controllanti', 62)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (183, N'Altri', 62)")

            ' D 184 and 185 belong to C 63.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (184, N'a) Utili su cambi', 63)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (185, N'b) Perdite su cambi', 63)")

            ' D 186 to 190 belong to C 64.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (186, N'a) Di partecipazioni', 64)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (187, N'b) Di immobilizzazioni finanziarie che non costituiscono partecipazioni', 64)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (188, N'c) Di titoli iscritti nell''attivo circolante che non costituiscono partecipazioni', 64)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (189, N'd) Di strumenti finanziari derivati', 64)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (190, N'di attività finanziarie per la gestione accentrata della tesoreria', 64)")

            ' D 191 to 195 repeat the labels of 186 to 190 under C 65. Label text is therefore not
            ' unique in this table, and any lookup must go by ID_D or by the pair of label and
            ' ID_C.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (191, N'a) Di partecipazioni', 65)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (192, N'b) Di immobilizzazioni finanziarie che non costituiscono partecipazioni', 65)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (193, N'c) Di titoli iscritti nell''attivo circolante che non costituiscono partecipazioni', 65)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (194, N'd) Di strumenti finanziari derivati', 65)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (195, N'di attività finanziarie per la gestione accentrata della tesoreria', 65)")

            ' D 196 to 199 belong to C 66.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (196, N'Imposte correnti', 66)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (197, N'Imposte relative ad esercizi precedenti', 66)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (198, N'Imposte differite e anticipate', 66)")
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (199, N'Proventi (oneri) da adesione al regime consolidato fiscale/trasparenza fiscale', 66)")

            ' Last row: D 200 under C 67, so ID_D runs from 1 to 200 without gaps.
            cl._sql_comando("INSERT [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (200, N'- Utile (perdita) d''esercizio', 67)")

        End If

        ' The migration is guarded by the existence of Tab_TipoContoOld, not of Tab_TipoConto.
        ' After the rename below, the old table exists, so on later calls the whole block is
        ' skipped, including the re-pointing at 380 to 387. Running that re-pointing twice would
        ' push IDs that are already new through IDTipoContoOld a second time.
        If verificaEsistTabellaInDB("Tab_TipoContoOld") = 0 Then
            ' The renamed table keeps its original IDTipoConto values. Document, payment and
            ' ledger rows still hold those values until 380 to 387 run, and the new table's
            ' IDTipoContoOld column refers to them.
            RenameTable("Tab_TipoConto", "Tab_TipoContoOld")

            ' After a successful rename this check finds no Tab_TipoConto, so the new table is
            ' built and seeded. If the table is still present, this part is skipped, but the
            ' collection and re-pointing below still run against whatever Tab_TipoConto holds.
            If verificaEsistTabellaInDB("Tab_TipoConto") = 0 Then
                ' IDENTITY(1,1) gives new accounts fresh IDs unrelated to the old ones.
                ' IDTipoContoOld carries the link back to Tab_TipoContoOld, and CodContropartita
                ' holds the marker used at 525.
                Dim sql As String = "CREATE TABLE Tab_TipoConto ( [IDTipoConto] INT PRIMARY KEY CLUSTERED IDENTITY(1,1) NOT NULL, [CodConto] [nvarchar](20) NULL, [CodConto1] [nvarchar](20) NULL, [CodConto2] [nvarchar](20) NULL, [Descrizione] [nvarchar](200) NULL, [SezioneBilancio] [nvarchar](20) NULL, [Tipologia] [nvarchar](20) NULL, [A] [nvarchar](20) NULL, [B] [nvarchar](20) NULL, [C] [nvarchar](20) NULL, [D] [nvarchar](20) NULL, [Visibile] [bit] NULL, [IDTipoContoOld] [int] null, [CodContropartita] [nvarchar](20) NULL) "
                Dim ds As New DataSet()
                cl._DataSet(sql, "Information_SCHEMA.tables")

                ' The table is filled before the two clean-up updates, so the clean-up also covers
                ' the rows added here.
                Inseriscivalori_Default_TabTipoCOnto()

                ' With NULL, a row would fail both = 'CORR' and <> 'CORR'. With '', it simply does
                ' not equal 'CORR', so the DELETE at 525 removes only rows explicitly marked
                ' 'CORR'.
                cl._sql_comando("UPDATE Tab_TipoConto SET CodContropartita = ''  WHERE CodContropartita IS NULL")
                ' 0 is the value for an account with no old counterpart. The subqueries at 380 to
                ' 387 require IDTipoContoOld <> 0, so these rows never take over an old reference.
                cl._sql_comando("Update Tab_TipoConto SET IDTipoContoOld = 0 WHERE IDTipoContoOld IS NULL")
            End If

            ' Lists each old account used by at least one document detail row. GROUP BY makes each
            ' account appear once however many rows use it, with the description and type passed
            ' on together with its old ID.
            Dim sql1 As String = "SELECT  Tab_TipoContoOld.Descrizione, Tab_TipoContoOld.Tipologia, Tab_TipoContoOld.IDTipoConto FROM TabDocumenti_Dettaglio INNER JOIN  Tab_TipoContoOld ON TabDocumenti_Dettaglio.IDTipoConto = Tab_TipoContoOld.IDTipoConto GROUP BY Tab_TipoContoOld.Descrizione, Tab_TipoContoOld.Tipologia, Tab_TipoContoOld.IDTipoConto "
            ' The three calls differ only in the query and the first numeric argument, 2000, 4000
            ' or 5000; the other three arguments are the same each time. An old account used in
            ' more than one source table appears in more than one of the three result sets.
            _InsertUpdateInTabCOnti(sql1, 2000, 100, 3000, 100)

            ' Same collection for payment detail rows. An old account referenced only here still
            ' reaches the new table through this call.
            Dim sql2 As String = "SELECT Tab_TipoContoOld.Descrizione, Tab_TipoContoOld.Tipologia, Tab_TipoContoOld.IDTipoConto FROM  TabRegFatturaPagamenti_Dettaglio INNER JOIN Tab_TipoContoOld ON TabRegFatturaPagamenti_Dettaglio.IDTipoCOnto = Tab_TipoContoOld.IDTipoConto  GROUP BY Tab_TipoContoOld.Descrizione, Tab_TipoContoOld.Tipologia, Tab_TipoContoOld.IDTipoConto "
            _InsertUpdateInTabCOnti(sql2, 4000, 100, 3000, 100)

            ' Same collection for ledger rows. The three collections must all finish before the
            ' re-pointing, so that every referenced old account can be matched.
            Dim sql3 As String = "SELECT Tab_TipoContoOld.Descrizione, Tab_TipoContoOld.Tipologia, Tab_TipoContoOld.IDTipoConto FROM  TabPrimaNotaContabile INNER JOIN Tab_TipoContoOld ON TabPrimaNotaContabile.IDTipoConto = Tab_TipoContoOld.IDTipoCOnto  GROUP BY Tab_TipoContoOld.Descrizione, Tab_TipoContoOld.Tipologia, Tab_TipoContoOld.IDTipoConto "
            _InsertUpdateInTabCOnti(sql3, 5000, 100, 3000, 100)

            ' The INNER JOIN limits the update to detail rows whose IDTipoConto equals some new
            ' row's IDTipoContoOld; all other rows keep their value. The scalar subquery must
            ' return one row, so if two new accounts share an IDTipoContoOld, SQL Server raises
            ' the more-than-one-value error and the statement changes nothing. Example: a detail
            ' row holding 17 and a new account 1502 with IDTipoContoOld 17 end with 1502.
            Dim sql1a As String = "UPDATE [TabDocumenti_Dettaglio] SET [IDTipoConto] = (SELECT IDTipoConto FROM Tab_TipoConto WHERE TabDocumenti_Dettaglio.IDTipoConto = IDTipoContoOld AND IDTipoContoOld <> 0) FROM TabDocumenti_Dettaglio INNER JOIN Tab_TipoConto ON TabDocumenti_Dettaglio.IDTipoConto = Tab_TipoConto.IDTipoContoOld WHERE TabDocumenti_Dettaglio.IDTipoConto IS NOT NULL AND TabDocumenti_Dettaglio.IDTipoConto <> 0"
            ' A detail row whose old account found no match in the new table is left holding the
            ' old ID, which now refers to Tab_TipoContoOld.
            cl._sql_comando(sql1a)

            ' Same re-pointing for payment detail rows, under the same rule that IDTipoContoOld
            ' must be unique.
            Dim sql2a As String = "UPDATE [TabRegFatturaPagamenti_Dettaglio] SET [IDTipoConto] = (SELECT IDTipoConto FROM Tab_TipoConto WHERE TabRegFatturaPagamenti_Dettaglio.IDTipoConto = IDTipoContoOld AND IDTipoContoOld <> 0) FROM TabRegFatturaPagamenti_Dettaglio INNER JOIN Tab_TipoConto ON TabRegFatturaPagamenti_Dettaglio.IDTipoConto = Tab_TipoConto.IDTipoContoOld WHERE TabRegFatturaPagamenti_Dettaglio.IDTipoConto IS NOT NULL AND TabRegFatturaPagamenti_Dettaglio.IDTipoConto <> 0"
            cl._sql_comando(sql2a)

            ' Same re-pointing for ledger rows. Rows holding NULL or 0 are excluded by the WHERE
            ' clause and stay as they are.
            Dim sql3a As String = "UPDATE [TabPrimaNotaContabile] SET [IDTipoConto] = (SELECT IDTipoConto FROM Tab_TipoConto WHERE TabPrimaNotaContabile.IDTipoConto = IDTipoContoOld AND IDTipoContoOld <> 0) FROM TabPrimaNotaContabile INNER JOIN Tab_TipoConto ON TabPrimaNotaContabile.IDTipoConto = Tab_TipoConto.IDTipoContoOld WHERE TabPrimaNotaContabile.IDTipoConto IS NOT NULL AND TabPrimaNotaContabile.IDTipoConto <> 0"
            cl._sql_comando(sql3a)

        End If


        ' The column is created once, and the lookup and UPDATE run only in that same pass. A
        ' value chosen later by the user is therefore not overwritten.
        If verificaEsistColonnaInDB("TAB_PARAMETRI", "IDContoCassa") = 0 Then
            CreaColonnaInDB("TAB_PARAMETRI", "IDContoCassa", "int NULL")

            ' The lookup is by exact description in Tab_TipoConto, so it finds the account only if
            ' the new chart holds a row with exactly this text.
            Dim IDConto As Integer = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE Descrizione = 'Denaro in cassa'", Nothing)

            ' There is no WHERE clause, so every TAB_PARAMETRI row receives the same ID. The
            ' integer is written inside quotes, and SQL Server converts the literal to int for the
            ' int column.
            cl._sql_comando(" UPDATE TAB_PARAMETRI SET [IDContoCassa] = '" & IDConto & "'")
        End If

        ' Same one-time pattern as 392, for the bank account parameter.
        If verificaEsistColonnaInDB("TAB_PARAMETRI", "IDContoBanca") = 0 Then
            CreaColonnaInDB("TAB_PARAMETRI", "IDContoBanca", "int NULL")

            ' The backslash is an ordinary character in a T-SQL literal, so this matches the text
            ' 'Banca 1 c\c' exactly, the same spelling used in the seed row at 434.
            Dim IDConto As Integer = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE Descrizione = 'Banca 1 c\c'", Nothing)

            ' As at 397, all parameter rows get the value found by the lookup.
            cl._sql_comando(" UPDATE TAB_PARAMETRI SET [IDContoBanca] = '" & IDConto & "'")
        End If

        ' Adds the account link for banks once. Existing banks are all set to 0, the same
        ' no-account value used for IDTipoContoOld at 368.
        If verificaEsistColonnaInDB("TabBanche", "IDConto") = 0 Then
            CreaColonnaInDB("TabBanche", "IDConto", "int NULL")

            cl._sql_comando("UPDATE TabBanche SET [IDConto] = '0'")
        End If


        ' The journal table is created empty, and nothing in this method writes to it.
        If verificaEsistTabellaInDB("TabLibroGiornale") = 0 Then
            ' Dare and Avere are numeric(18,6), which allows 12 digits before the decimal point
            ' and 6 after. DescrizioneConto allows 50 characters, while account descriptions in
            ' Tab_TipoConto allow 200.
            Dim sql As String = "CREATE TABLE TabLibroGiornale ( [IDMastrino] INT PRIMARY KEY CLUSTERED IDENTITY(1,1) NOT NULL, [Tipologia] [nvarchar](20) NULL, [IDCausale] [int] NULL, [NProgr] [int] NULL, [Anno] [int] NULL, [DataReg] [datetime] NULL, [IDAnagrafica] [int] NULL, [IDConto] [int] NULL, [CodConto] [nvarchar](20) NULL, [DescrizioneConto] [nvarchar](50) NULL, [Dare] [numeric](18, 6) NULL, [Avere] [numeric](18, 6) NULL, [DescrizioneMovimento] [nvarchar](200) NULL, [IDDocumento] [int] NULL, [DataDoc] [datetime] NULL, [RagioneSociale] [nvarchar](300) NULL, [SezioneBilancio] [nvarchar](20) NULL) "
            Dim ds As New DataSet()
            cl._DataSet(sql, "Information_SCHEMA.tables")

        End If

        ' The table of default accounts per operation is seeded only when it is created, so later
        ' edits to its rows survive further calls.
        If verificaEsistTabellaInDB("TabContiPredefiniti") = 0 Then
            Dim sql As String = "CREATE TABLE TabContiPredefiniti( [IDAssoc] INT PRIMARY KEY CLUSTERED IDENTITY(1,1) NOT NULL, [IDConto] [int] NULL, [CodConto] [nvarchar](20) NULL,  [DescrizioneConto] [nvarchar](50) NULL, [Tipologia] [nvarchar](20) NULL, [OperazioneAssociata] [nvarchar](100) NULL, [SezioneBilancio] [nvarchar](20) NULL, [TipoMastrino] [nvarchar](10) NULL)"
            Dim ds As New DataSet()
            cl._DataSet(sql, "Information_SCHEMA.tables")

            ' IDConto values are literal numbers, not looked up from Tab_TipoConto. Nothing here
            ' checks that an account with that ID exists or carries the same description.
            ' TipoMastrino is always written as an empty string.
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1479, N'502122', N'Merci c\vendite', N'Ricavo', N'Vendita merce', N'Economico', N'')")
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1480, N'602318', N'Merci c\acquisti', N'Costo', N'Acquisto merce', N'Economico', N'')")

            ' Each row pairs an account with one OperazioneAssociata text. Code that finds a
            ' default account by operation depends on these texts staying exactly as written.
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1487, N'214100', N'Crediti v\clienti', N'Attività', N'Credito verso cliente', N'Patrimoniale', N'')")
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1486, N'456103', N'Debiti v\fornitori', N'Passività', N'Debito verso fornitore', N'Patrimoniale', N'')")
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1481, N'240713', N'Iva ns\credito', N'Attività', N'Iva da ricevere', N'Patrimoniale', N'')")
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1482, N'482704', N'Iva ns\debito', N'Passività', N'Iva da versare', N'Patrimoniale', N'')")
            ' This description matches, character for character, the text the bank parameter
            ' lookup at 403 searches for in Tab_TipoConto.
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1483, N'274103', N'Banca 1 c\c', N'Attività', N'Conto Banca predefinito', N'Patrimoniale', N'')")
            ' The description here is 'Cassa', while the cash parameter at 395 looks up 'Denaro in
            ' cassa' in Tab_TipoConto. The two settings are filled independently.
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (390, N'278101', N'Cassa', N'Attività', N'Conto Cassa predefinito', N'Patrimoniale', N'')")

            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1488, N'502100', N'Spese Trasporto', N'Costo', N'Spese Trasporto su vendita', N'Economico', N'')")
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1493, N'480306', N'Erario c\ritenute da versare', N'Passività', N'Ritenuta acconto da versare', N'Patrimoniale', N'')")
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (1492, N'502123', N'Ricavi Accessori', N'Ricavo', N'Spese Varie', N'Economico', N'')")
            ' The apostrophes are doubled inline, so the stored text contains a single apostrophe.
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (456, N'350101', N'Utile dell''esercizio', N'Passività', N'Utile d''esercizio', N'Patrimoniale', N'')")
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (457, N'350201', N'Perdita dell''esercizio', N'Passività', N'Perdita d''esercizio', N'Patrimoniale', N'')")
            cl._sql_comando("INSERT [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (636, N'502103', N'Corrispettivi', N'Ricavo', N'Corrispettivi di vendita', N'Economico', N'')")

        End If


        ' Each accounting reason is inserted only when no row with the same TipoCodifica and exact
        ' Descrizione exists, so repeated calls add nothing. A row renamed by the user would be
        ' inserted again under the original name.
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Pagamento a fornitore (banca)'", Nothing) = 0 Then
            ' Codifica is always an empty string for these rows, so only Descrizione and
            ' TipoCodifica distinguish them.
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Pagamento a fornitore (banca)', N'CAUSALECONTABILE')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Incasso da cliente (banca)'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Incasso da cliente (banca)', N'CAUSALECONTABILE')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Pagamento a fornitore (contanti)'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Pagamento a fornitore (contanti)', N'CAUSALECONTABILE')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Incasso da cliente (contanti)'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Incasso da cliente (contanti)', N'CAUSALECONTABILE')")
        End If
        ' Same check-then-insert pattern. The COUNT(*) test and the INSERT are two separate
        ' statements.
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Incasso generico'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Incasso generico', N'CAUSALECONTABILE')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Fatture emesse'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Fatture emesse', N'CAUSALECONTABILE')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Fatture ricevute'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Fatture ricevute', N'CAUSALECONTABILE')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Spese bancarie'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Spese bancarie', N'CAUSALECONTABILE')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Spese Varie'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Spese Varie', N'CAUSALECONTABILE')")
        End If
        ' The opening and closing reasons for the financial year follow the same rule as the
        ' payment and invoice reasons above.
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Apertura Esercizio'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Apertura Esercizio', N'CAUSALECONTABILE')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CAUSALECONTABILE' and Descrizione = 'Chiusura Esercizio'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Chiusura Esercizio', N'CAUSALECONTABILE')")
        End If

        ' The income-statement classes go into the same table as the reasons, distinguished only
        ' by TipoCodifica 'CLASSI_CONTOECONOMICO', with the same duplicate check.
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CLASSI_CONTOECONOMICO' and Descrizione = 'Costi di produzione'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Costi di produzione', N'CLASSI_CONTOECONOMICO')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CLASSI_CONTOECONOMICO' and Descrizione = 'Costi generali'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Costi generali', N'CLASSI_CONTOECONOMICO')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CLASSI_CONTOECONOMICO' and Descrizione = 'Costi del personale'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Costi del personale', N'CLASSI_CONTOECONOMICO')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CLASSI_CONTOECONOMICO' and Descrizione = 'Ammortamenti'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Ammortamenti', N'CLASSI_CONTOECONOMICO')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CLASSI_CONTOECONOMICO' and Descrizione = 'Oneri finanziari'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Oneri finanziari', N'CLASSI_CONTOECONOMICO')")
        End If
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabCodificaFattPA WHERE TipoCodifica ='CLASSI_CONTOECONOMICO' and Descrizione = 'Imposte e tasse'", Nothing) = 0 Then
            cl._sql_comando("INSERT [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Imposte e tasse', N'CLASSI_CONTOECONOMICO')")
        End If

        ' From here the code runs on every call. It looks first for an account described 'Vendita
        ' Merci', then falls back at 503.
        Dim IDContoVend As Integer = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE Descrizione ='Vendita Merci'", Nothing)
        Dim IDContoAcq As Integer = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE Descrizione ='Acquisto Merci'", Nothing)

        ' 0 is taken to mean not found. For example, if no 'Vendita Merci' row exists, the lookup
        ' gives 0 and the account named 'Merci c\vendite' is used instead. If neither exists, the
        ' value stays 0.
        If IDContoVend = 0 Then
            IDContoVend = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE Descrizione ='Merci c\vendite'", Nothing)
        End If
        If IDContoAcq = 0 Then
            IDContoAcq = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE Descrizione ='Merci c\acquisti'", Nothing)
        End If

        ' Every call overwrites the purchase and sale accounts in all parameter rows with the
        ' values just found, including 0 when both lookups failed.
        cl._sql_comando("UPDATE TAB_PARAMETRI SET [IDContoAcq] = '" & IDContoAcq & "'")
        cl._sql_comando("UPDATE TAB_PARAMETRI SET [IDContoVend] = '" & IDContoVend & "'")

        ' There is no WHERE clause, so on every call each article's purchase and sale accounts are
        ' set to the same two IDs, replacing any value stored per article.
        cl._sql_comando("UPDATE ARTICOLI SET [IDContoAcquisti] = '" & IDContoAcq & "'")
        cl._sql_comando("UPDATE ARTICOLI SET [IDContoVendita] = '" & IDContoVend & "'")


        ' This reads Tab_TipoContoOld, which exists once the migration block has run in this or an
        ' earlier call. It returns the old account flagged 'CORR' in the old table.
        Dim IDTipoContoCorrispettivi As Integer = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoContoOld WHERE CodContropartita = 'CORR'", Nothing)
        ' The ledger marker column is added once, and existing ledger rows start with an empty
        ' string, not NULL.
        If verificaEsistColonnaInDB("TabPrimaNotaContabile", "CodContropartita") = 0 Then
            CreaColonnaInDB("TabPrimaNotaContabile", "CodContropartita", "nvarchar(50) NULL")
            cl._sql_comando("UPDATE TabPrimaNotaContabile SET [CodContropartita] = ''")
        End If

        ' The default account for sales receipts comes from idCorrispettiviVenditaPredef and
        ' replaces the old 'CORR' account in ledger rows.
        Dim IDCorrispettivi As Integer = idCorrispettiviVenditaPredef()
        ' Example: if the old 'CORR' account had ID 12, every ledger row holding 12 receives the
        ' default account's ID and the marker 'CORR'. The ledger row then keeps the marker after
        ' the account row is gone.
        ' The migration above has already moved the ledger rows from the old account to its copy in
        ' the new chart (IDTipoContoOld), so the rows are found through that copy.
        cl._sql_comando("UPDATE [TabPrimaNotaContabile] SET [IDTipoConto] = '" & IDCorrispettivi & "', [CodContropartita] = 'CORR' WHERE [IDTipoConto] IN (SELECT IDTipoConto FROM Tab_TipoConto WHERE IDTipoContoOld = '" & IDTipoContoCorrispettivi & "' AND IDTipoContoOld <> 0)")
        ' Runs after 524, so the 'CORR' marker has already moved onto ledger rows. Because 367
        ' replaced NULL with '', only accounts explicitly carrying 'CORR' are removed.
        cl._sql_comando("DELETE FROM Tab_TipoConto WHERE CodContropartita = 'CORR'")

    End Sub

End Class
