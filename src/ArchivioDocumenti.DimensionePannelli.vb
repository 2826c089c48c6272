' Handles the page buttons, the collapsible search-menu panels, an app-setting helper and the grid
' loading for the ArchivioDocumenti form. The current page number is kept as text in lblPageStart.
' The next and last buttons change that number and call FiltraRecord to reload. Each panel's
' height is stored in My.Settings under the panel's own name. LeggiParametriAltezzaMenuRicerca
' applies every stored height, and each menu link calls SalvaDimensionePanel, which switches the
' panel between PanelMinHeight and a fixed open height, saves it and reapplies it through
' CaricaDimensionePanel. LoadData binds a query result to dgElenco, keeps it in DSElencoDocumenti
' for the totals and, when paging is on, counts the matching rows with the same filter fragments.
Imports ClosedXML.Excel
Imports Microsoft.Office.Interop
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.Reporting.WinForms
Imports Twain32
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Windows.Input
Imports System.Data.SqlClient
Imports System.Configuration


Partial Public Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The label text is read as a number and compared with pageRows, which acts as the last page
    ''' number. On the last page the click does nothing and no reload happens.
    ''' </summary>
    Private Sub btnSuccessivo_Click(sender As Object, e As EventArgs) Handles btnSuccessivo.Click
        If CDbl(lblPageStart.Text) < pageRows Then
            lblPageStart.Text = CStr(CDbl(lblPageStart.Text) + 1)
            FiltraRecord()
        End If
    End Sub

    Private Sub btnUltimo_Click(sender As Object, e As EventArgs) Handles btnUltimo.Click
        ' Jumps straight to pageRows and reloads, even when that is already the page shown.
        lblPageStart.Text = pageRows
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Runs CaricaDimensionePanel for each collapsible panel, so each one opens at the height last
    ''' stored by SalvaDimensionePanel.
    ''' </summary>
    Private Sub LeggiParametriAltezzaMenuRicerca()
        CaricaDimensionePanel("panSchedaIntervento")
        CaricaDimensionePanel("panDatiVeicolo")
        CaricaDimensionePanel("panVociLibere")
        CaricaDimensionePanel("panCausaleTrasporto")
        CaricaDimensionePanel("PanCentroDiCosto")
        CaricaDimensionePanel("panStatoPagamento")
        CaricaDimensionePanel("panUtentePostazione")
        CaricaDimensionePanel("panStatoFileXML")
        CaricaDimensionePanel("panDataProduzLotto")
    End Sub

    ''' <summary>
    ''' Reads the setting named after the panel and applies it, never going below PanelMinHeight. A
    ''' stored 0, or any value under the minimum, yields PanelMinHeight. A stored 110 gives 110 when
    ''' that is at least the minimum. A name that matches no Case leaves every panel untouched, so
    ''' callers must pass these labels exactly, including the capital P of PanCentroDiCosto.
    ''' </summary>
    Public Sub CaricaDimensionePanel(ByVal nomePanel As String)
        Dim altezza As Integer
        Select Case nomePanel
            Case "panSchedaIntervento"
                altezza = My.Settings.panSchedaIntervento
                If altezza >= PanelMinHeight Then
                    panSchedaIntervento.Height = altezza
                Else
                    panSchedaIntervento.Height = PanelMinHeight
                End If

            Case "panDatiVeicolo"
                altezza = My.Settings.panDatiVeicolo
                If altezza >= PanelMinHeight Then
                    panDatiVeicolo.Height = altezza
                Else
                    panDatiVeicolo.Height = PanelMinHeight
                End If

            Case "panVociLibere"
                altezza = My.Settings.panVociLibere
                If altezza >= PanelMinHeight Then
                    panVociLibere.Height = altezza
                Else
                    panVociLibere.Height = PanelMinHeight
                End If


            Case "panCausaleTrasporto"
                altezza = My.Settings.panCausaleTrasporto
                If altezza >= PanelMinHeight Then
                    panCausaleTrasporto.Height = altezza
                Else
                    panCausaleTrasporto.Height = PanelMinHeight
                End If

            Case "PanCentroDiCosto"
                altezza = My.Settings.PanCentroDiCosto
                If altezza >= PanelMinHeight Then
                    PanCentroDiCosto.Height = altezza
                Else
                    PanCentroDiCosto.Height = PanelMinHeight
                End If

            Case "panStatoPagamento"
                altezza = My.Settings.panStatoPagamento
                If altezza >= PanelMinHeight Then
                    panStatoPagamento.Height = altezza
                Else
                    panStatoPagamento.Height = PanelMinHeight
                End If

            Case "panUtentePostazione"
                altezza = My.Settings.panUtentePostazione
                If altezza >= PanelMinHeight Then
                    panUtentePostazione.Height = altezza
                Else
                    panUtentePostazione.Height = PanelMinHeight
                End If

            Case "panStatoFileXML"
                altezza = My.Settings.panStatoFileXML
                If altezza >= PanelMinHeight Then
                    panStatoFileXML.Height = altezza
                Else
                    panStatoFileXML.Height = PanelMinHeight
                End If

            Case "panDataProduzLotto"
                altezza = My.Settings.panDataProduzLotto
                If altezza >= PanelMinHeight Then
                    panDataProduzLotto.Height = altezza
                Else
                    panDataProduzLotto.Height = PanelMinHeight
                End If

        End Select
    End Sub

    ''' <summary>
    ''' A panel whose height equals PanelMinHeight counts as closed and gets its fixed open height.
    ''' Any other height, including one set by hand, closes it back to the minimum. For example,
    ''' panDatiVeicolo at the minimum gets Altezza 110, which is stored as text, and
    ''' CaricaDimensionePanel then reads it back and sets Height to 110. The setting is written
    ''' before the reload because CaricaDimensionePanel reads only My.Settings, not Altezza.
    ''' </summary>
    Public Sub SalvaDimensionePanel(ByVal nomePanel As String)
        Dim Altezza As Integer
        Select Case nomePanel
            Case "panSchedaIntervento"
                If panSchedaIntervento.Height = PanelMinHeight Then Altezza = 60 Else Altezza = PanelMinHeight
                My.Settings.panSchedaIntervento = CStr(Altezza)
                My.Settings.Save()
                CaricaDimensionePanel("panSchedaIntervento")

            Case "panDatiVeicolo"
                If panDatiVeicolo.Height = PanelMinHeight Then Altezza = 110 Else Altezza = PanelMinHeight
                My.Settings.panDatiVeicolo = CStr(Altezza)
                My.Settings.Save()
                CaricaDimensionePanel("panDatiVeicolo")


            Case "panVociLibere"
                If panVociLibere.Height = PanelMinHeight Then Altezza = 160 Else Altezza = PanelMinHeight
                My.Settings.panVociLibere = CStr(Altezza)
                CaricaDimensionePanel("panVociLibere")

            Case "panCausaleTrasporto"
                If panCausaleTrasporto.Height = PanelMinHeight Then Altezza = 60 Else Altezza = PanelMinHeight
                My.Settings.panCausaleTrasporto = CStr(Altezza)
                CaricaDimensionePanel("panCausaleTrasporto")

            Case "PanCentroDiCosto"
                If PanCentroDiCosto.Height = PanelMinHeight Then Altezza = 60 Else Altezza = PanelMinHeight
                My.Settings.PanCentroDiCosto = CStr(Altezza)
                CaricaDimensionePanel("PanCentroDiCosto")

            Case "panStatoPagamento"
                If panStatoPagamento.Height = PanelMinHeight Then Altezza = 60 Else Altezza = PanelMinHeight
                My.Settings.panStatoPagamento = CStr(Altezza)
                CaricaDimensionePanel("panStatoPagamento")

            Case "panUtentePostazione"
                If panUtentePostazione.Height = PanelMinHeight Then Altezza = 115 Else Altezza = PanelMinHeight
                My.Settings.panUtentePostazione = CStr(Altezza)
                CaricaDimensionePanel("panUtentePostazione")

            Case "panStatoFileXML"
                If panStatoFileXML.Height = PanelMinHeight Then Altezza = 125 Else Altezza = PanelMinHeight
                My.Settings.panStatoFileXML = CStr(Altezza)
                CaricaDimensionePanel("panStatoFileXML")

            Case "panDataProduzLotto"
                If panDataProduzLotto.Height = PanelMinHeight Then Altezza = 60 Else Altezza = PanelMinHeight
                My.Settings.panDataProduzLotto = CStr(Altezza)
                CaricaDimensionePanel("panDataProduzLotto")
        End Select
        ' Persists the new value for every case, so the open or closed state survives a restart.
        ' The cases without their own Save rely on this line.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Each link handler only names its panel. The string must equal a Case label in
    ''' SalvaDimensionePanel, or the click changes nothing.
    ''' </summary>
    Private Sub mnu_FiltraSchedaIntervento_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_FiltraSchedaIntervento.LinkClicked
        SalvaDimensionePanel("panSchedaIntervento")
    End Sub


    Private Sub mnu_DatiVeicolo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_DatiVeicolo.LinkClicked
        SalvaDimensionePanel("panDatiVeicolo")
    End Sub

    Private Sub mnu_VociLibere_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_VociLibere.LinkClicked
        SalvaDimensionePanel("panVociLibere")
    End Sub


    Private Sub mnu_CausaleTrasporto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_CausaleTrasporto.LinkClicked
        SalvaDimensionePanel("panCausaleTrasporto")
    End Sub

    Private Sub mnu_CentrodiCosto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_CentrodiCosto.LinkClicked
        SalvaDimensionePanel("PanCentroDiCosto")
    End Sub


    Private Sub mnu_StatoPagamento_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_StatoPagamento.LinkClicked
        SalvaDimensionePanel("panStatoPagamento")
    End Sub

    Private Sub mnu_UtentePostazione_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_UtentePostazione.LinkClicked
        SalvaDimensionePanel("panUtentePostazione")
    End Sub

    Private Sub mnu_StatoFileXML_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_StatoFileXML.LinkClicked
        SalvaDimensionePanel("panStatoFileXML")
    End Sub
    Private Sub mnu_ImpostaDataProdLotto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_ImpostaDataProdLotto.LinkClicked
        SalvaDimensionePanel("panDataProduzLotto")

    End Sub

    ''' <summary>
    ''' Adds the key with its default only when the key is absent, and leaves existing values as
    ''' they are. It opens the executable's own configuration file rather than a per-user one and
    ''' saves only what changed. It then calls RefreshSection so that later reads through
    ''' ConfigurationManager.AppSettings see the new key instead of the cached section.
    ''' </summary>
    Public Sub EnsureAppSettingExists(key As String, defaultValue As String)
        Dim configFile As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        Dim appSettings As KeyValueConfigurationCollection = configFile.AppSettings.Settings

        If appSettings(key) Is Nothing Then
            appSettings.Add(key, defaultValue)
            configFile.Save(ConfigurationSaveMode.Modified)
            ConfigurationManager.RefreshSection("appSettings")
        End If
    End Sub

    ''' <summary>
    ''' Because this is an Async Sub, callers cannot await it. Code that follows a call to LoadData
    ''' may run before the grid, totals and counters are updated.
    ''' </summary>
    Private Async Sub LoadData(Sql As String, Optional condiz1 As String = Nothing, Optional condiz2 As String = Nothing)


        ' Shows only the columns defined on the grid. Result columns without a matching grid
        ' column are not added.
        dgElenco.AutoGenerateColumns = False

        Dim dtResult As New DataTable
        ' The query runs here, on the calling thread. The Task.Run below only hands back the table
        ' that is already filled.
        dtResult = cl._DataTable(Sql)
        dgElenco.DataSource = Await Task.Run(Function()
                                                 Return dtResult
                                             End Function)

        ' Wrapping the table in a fresh DataSet replaces DSElencoDocumenti, so CalcoloTotali works
        ' on the rows just loaded.
        Dim dsResult As DataSet = New DataSet()
        dsResult.Tables.Add(dtResult)
        DSElencoDocumenti = dsResult

        CalcoloTotali(DSElencoDocumenti)

        ' Uses the grid's RowCount, which in WinForms also includes the new-row placeholder when
        ' the grid allows adding rows.
        lblNumDoc.Text = "N° Doc.: " & dgElenco.RowCount

        If chkAttivaPaginazione.Checked Then
            ' Reuses the caller's filter fragments. condiz1 and condiz2 are appended as SQL text
            ' after "IDDocumento > 0", so each must begin with a connector such as AND. When left
            ' as Nothing, they concatenate as empty text and the count covers every document with
            ' a positive ID.
            CountRows("SELECT COUNT(*) AS CONTA FROM TabDocumenti WHERE IDDocumento > 0 " & condiz1 & " " & condiz2, "")
        End If
    End Sub

End Class
