Imports System.Data.SqlClient
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports ClosedXML.Excel
Imports System.Data

Partial Public Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BindingList raises list-change notifications, so any control bound to it follows items being
    ''' added or removed.
    ''' </summary>
    Private lstData As New BindingList(Of CL_Listini)

    ''' <summary>
    ''' Left empty because all setup is done in Shown, which runs after the form is first displayed
    ''' and its controls exist.
    ''' </summary>
    Private Sub Form_Impostazioni_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' InitializeComponent creates the controls held in the WithEvents fields, so it must run
    ''' before any of them is used.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub Form_Impostazioni_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Me.Icon = VariabiliGlobali.IconaProgramma()

        '***Attivazione o disattivazione opzione uso servizio Fatture cartacee per gestione corrispettivi
        If VariabiliGlobali.ModuloFatturaElettronica = 1 Then

            ' The e-invoicing option is licensed, so it is shown as active together with its
            ' numbering controls and file-path link.
            opzModuloFattPA.Text = "Attivato"
            opzModuloFattPA.Checked = True
            lblNUmFattPA.Visible = True
            btnNUmFattPA.Visible = True
            txtNumFattPA.Visible = True
            lnkPathFileFatturePA.Visible = True

            '***VERSIONE SMARY SP***
            If ModuloAttivaLicenza.DisabilitaPerSmart = True Then
                ' The Smart licence overrides the e-invoicing option: the controls end up exactly
                ' as in the Else branch below, disabled and hidden.
                lnkPathFileFatturePA.Enabled = False

                opzModuloFattPA.Text = "Non Attivato"
                opzModuloFattPA.Checked = False
                lblNUmFattPA.Visible = False
                btnNUmFattPA.Visible = False
                txtNumFattPA.Visible = False
                lnkPathFileFatturePA.Visible = False
            End If

        Else

            ' Without the e-invoicing option the numbering controls and link are hidden, and the
            ' checkbox is cleared and labelled as not active.
            lnkPathFileFatturePA.Enabled = False

            opzModuloFattPA.Text = "Non Attivato"
            opzModuloFattPA.Checked = False
            lblNUmFattPA.Visible = False
            btnNUmFattPA.Visible = False
            txtNumFattPA.Visible = False
            lnkPathFileFatturePA.Visible = False

        End If

        '***VERSIONE SMART SP***
        '***Modalità di login blocca semaforo e file
        If ModuloAttivaLicenza.DisabilitaPerSmart = True Then
            ' This check runs whatever the e-invoicing result was. The login and deadline-warning
            ' controls stay visible but cannot be edited.
            opzLogin.Enabled = False

            opzAvvisaScadenze.Enabled = False
            txtNumGGPreavvScad.Enabled = False
            txtNumGGPreavvVeicoli.Enabled = False
        End If

        '***Pannello com fattuazione servizio web che non usiamo
        If VariabiliGlobali.bitModalitàWeb = False Then
            ' When the web mode flag is off, the cash selection button is hidden and the whole web
            ' service panel is disabled. When it is on, both become usable.
            btnSelCassa.Visible = False
            panServizioWeb.Enabled = False
        Else
            panServizioWeb.Enabled = True
            btnSelCassa.Visible = True
        End If

        ' Counts the records in the company table. The result is not used by the code here.
        ModSQL_TabAZIENDA.SQL_ContaNumRecord_AZIENDA()

        Call PopolaDGTest()

    End Sub

    ''' <summary>
    ''' Click fires only for mouse clicks on the tab control. A tab's data is not loaded until its
    ''' header is clicked.
    ''' </summary>
    Private Sub TabPannelloImpostazioni_Click(sender As Object, e As EventArgs) Handles TabPannelloImpostazioni.Click

        Call CaricaDatiSchedaCorrente()

    End Sub

    Public Sub CaricaDatiSchedaCorrente()

        ' Reset on every click, so the save button is hidden only while the documents tab is
        ' selected.
        btnSalva.Visible = True

        ' Routing depends on the TabPage Name strings. A renamed page matches no Case, and its
        ' data is never loaded.
        Select Case TabPannelloImpostazioni.SelectedTab.Name

            Case "TabAnagrafica"
                If intNUmApertureSk1 < 1 Then
                    Call DatiScheda1()
                End If

            Case "TabImpostazioni"
                If intNUmApertureSk2 < 1 Then
                    Call DatiScheda2()
                End If

            Case "TabImpostazioneListini"
                If intNUmApertureSk3 < 1 Then
                    Call DatiScheda3()
                End If

            Case "TabImpostazioniDoc"
                ' Hidden every time this tab is selected, even after its data has been loaded.
                btnSalva.Visible = False

                If intNUmApertureSk4 < 1 Then
                    Call DatiScheda4()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Fills the company tab from DSAziendaCorrente. The loop writes every row into the same
    ''' controls, so with several rows the last one wins, and with no rows the fields keep their
    ''' current values.
    ''' </summary>
    Public Sub DatiScheda1()

        Try

            Dim MyDsAzienda As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente()

            For i As Integer = 0 To MyDsAzienda.Tables(0).Rows.Count - 1

                '***LOGO
                If MyDsAzienda.Tables(0).Rows(i).Item("PathFileLogo") Is DBNull.Value Then
                    ' A null logo path clears both the text box and the picture.
                    txtPathFIleLogo.Text = Nothing
                    imgLogo.ImageLocation = Nothing
                Else
                    txtPathFIleLogo.Text = MyDsAzienda.Tables(0).Rows(i).Item("PathFileLogo")

                    ' The path text is shown even when the file is missing. The picture is loaded
                    ' only from a path that exists.
                    If System.IO.File.Exists(txtPathFIleLogo.Text) = True Then
                        imgLogo.ImageLocation = MyDsAzienda.Tables(0).Rows(i).Item("PathFileLogo")
                    End If

                End If

                '***ID
                txtIDAzienda.Text = MyDsAzienda.Tables(0).Rows(i).Item("IDAzienda")

                '***AZIENDA SEDE PRINCIPALE
                txtRagSociale.Text = MyDsAzienda.Tables(0).Rows(i).Item("Denominazione").ToString()
                ' ToString turns DBNull into an empty string, so a null column leaves its text box
                ' blank.
                txtTelefono1.Text = MyDsAzienda.Tables(0).Rows(i).Item("Telefono1").ToString()
                TxtTelefono2.Text = MyDsAzienda.Tables(0).Rows(i).Item("Telefono2").ToString()
                txtFax.Text = MyDsAzienda.Tables(0).Rows(i).Item("Fax").ToString()
                txtEmail.Text = MyDsAzienda.Tables(0).Rows(i).Item("Email").ToString()
                txtSitoWeb.Text = MyDsAzienda.Tables(0).Rows(i).Item("SitoWeb").ToString()
                txtIndirizzo.Text = MyDsAzienda.Tables(0).Rows(i).Item("Indirizzo").ToString()
                txtCittà.Text = MyDsAzienda.Tables(0).Rows(i).Item("Città").ToString()
                txtPr.Text = MyDsAzienda.Tables(0).Rows(i).Item("Provincia").ToString()
                txtCAP.Text = MyDsAzienda.Tables(0).Rows(i).Item("Cap").ToString()
                txtNazione.Text = MyDsAzienda.Tables(0).Rows(i).Item("Nazione").ToString()
                txtCodNazione.Text = MyDsAzienda.Tables(0).Rows(i).Item("CodStato").ToString()

                '***AZIENDA SOCCURSALE 1
                txtIndirizzo_Sede1.Text = MyDsAzienda.Tables(0).Rows(i).Item("IndirizzoSO").ToString()
                txtCittà_Sede1.Text = MyDsAzienda.Tables(0).Rows(i).Item("CittàSO").ToString()
                txtProvincia_Sede1.Text = MyDsAzienda.Tables(0).Rows(i).Item("ProvinciaSO").ToString()
                txtCAP_Sede1.Text = MyDsAzienda.Tables(0).Rows(i).Item("CapSO").ToString()
                txtTelefono_Sede1.Text = MyDsAzienda.Tables(0).Rows(i).Item("Telefono1SO").ToString()
                txtFax_Sede1.Text = MyDsAzienda.Tables(0).Rows(i).Item("FaxSO").ToString()

                '***AZIENDA SOCCURSALE 2
                txtIndirizzo_Sede2.Text = MyDsAzienda.Tables(0).Rows(i).Item("Indirizzo_Sede2").ToString()
                txtCittà_Sede2.Text = MyDsAzienda.Tables(0).Rows(i).Item("Città_Sede2").ToString()
                txtProvincia_Sede2.Text = MyDsAzienda.Tables(0).Rows(i).Item("Provincia_Sede2").ToString()
                txtCap_Sede2.Text = MyDsAzienda.Tables(0).Rows(i).Item("Cap_Sede2").ToString()
                txtTelefono_Sede2.Text = MyDsAzienda.Tables(0).Rows(i).Item("Telefono_Sede2").ToString()
                txtFax_Sede2.Text = MyDsAzienda.Tables(0).Rows(i).Item("Fax_Sede2").ToString()

                '***DATI ANAGRAFICI
                txtPIVA.Text = MyDsAzienda.Tables(0).Rows(i).Item("PartitaIVA").ToString()
                txtCF.Text = MyDsAzienda.Tables(0).Rows(i).Item("CodiceFiscale").ToString()
                txtNumCCIAA.Text = MyDsAzienda.Tables(0).Rows(i).Item("NumCCIAA").ToString()
                txtAttività.Text = MyDsAzienda.Tables(0).Rows(i).Item("Settore").ToString()
                txtAmministratore.Text = MyDsAzienda.Tables(0).Rows(i).Item("Amministratore").ToString()

                ' Null, empty and non-numeric share capital all give a blank box. A numeric value
                ' is formatted with two decimals using the current culture, for example 10000
                ' becomes 10,000.00 under an English culture.
                If MyDsAzienda.Tables(0).Rows(i).Item("CapitaleSociale") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(MyDsAzienda.Tables(0).Rows(i).Item("CapitaleSociale")) = 0 Then
                    txtCapitaleSociale.Text = Nothing
                Else
                    If IsNumeric(MyDsAzienda.Tables(0).Rows(i).Item("CapitaleSociale")) = False Then
                        txtCapitaleSociale.Text = Nothing
                    Else
                        txtCapitaleSociale.Text = FormatNumber(MyDsAzienda.Tables(0).Rows(i).Item("CapitaleSociale").ToString(), 2)
                    End If
                End If

                txtPEC.Text = MyDsAzienda.Tables(0).Rows(i).Item("PECAziendale").ToString()

                '***Banca predefinita da tabella banca
                Call DatiBancaPredefinita()

                '***Iva per cassa
                '***default caricamento non registra
                If MyDsAzienda.Tables(0).Rows(i).Item("IvaPerCassa") Is DBNull.Value Then
                    ' A null IvaPerCassa means unchecked. Otherwise the stored value is converted
                    ' to Boolean. Setting Checked can raise the checkbox's CheckedChanged event.
                    opzIvaPerCassa.Checked = False
                Else
                    opzIvaPerCassa.Checked = MyDsAzienda.Tables(0).Rows(i).Item("IvaPerCassa")
                End If

            Next

            '***Verifica se utente vuole cpoiare il logo sulla root di file ini***
            Select Case Mod_CreaFileConfig._tipologiaPathLogo()

                ' With NoCopia the logo path read from the database is kept. Any value matched by
                ' neither Case also keeps it, because there is no Case Else.
                Case "NoCopia"
                    opzCopiaLogoLocale.Checked = False

                ' With Locale the database path is replaced by a file under the application
                ' folder. For archive folder A and configured file logo.png, the path is the
                ' application directory followed by \A\ImmagineLogo\logo.png.
                Case "Locale"
                    txtPathFIleLogo.Text = Nothing
                    opzCopiaLogoLocale.Checked = True
                    Dim strFileLogo As String = Trim(Mod_CreaFileConfig._nomeFileLogo())
                    txtPathFIleLogo.Text = strFileLogo
                    txtNomeFileLogo.Text = strFileLogo

                    Dim strFileDilocaleLogoCopiato As String = My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\" & "ImmagineLogo" & "\" & strFileLogo
                    '***VERIFICA SE LOGO ESISTE***
                    If System.IO.File.Exists(strFileDilocaleLogoCopiato) = False Then
                        ' When the local copy is missing, the path, the file name and the picture
                        ' are all cleared, so no logo is shown even if the database path exists.
                        txtPathFIleLogo.Text = Nothing
                        txtNomeFileLogo.Text = Nothing
                        imgLogo.ImageLocation = Nothing
                    Else
                        ' The text box gets the full local path while the name box keeps only the
                        ' file name, and the picture loads from the full path.
                        txtPathFIleLogo.Text = strFileDilocaleLogoCopiato
                        txtNomeFileLogo.Text = strFileLogo
                        imgLogo.ImageLocation = strFileDilocaleLogoCopiato
                    End If

            End Select

            ' Reached only when no exception was thrown, so a failed load is retried on the next
            ' click of this tab.
            intNUmApertureSk1 = 1

        Catch ex As Exception
            ' Any error from the dataset, a column lookup or a conversion stops the load at that
            ' point, leaving the fields partly filled, and only its message is shown.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
