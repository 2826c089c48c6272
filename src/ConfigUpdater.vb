Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Xml

''' <summary>
''' Aggiornamenti del file di configurazione del programma (ObveVik.exe.config): gli indirizzi dei
''' servizi web e la stringa di connessione al database (AMDatabaseConnectionString) scelta in
''' PathStrConnessione.
''' </summary>
Public NotInheritable Class ConfigUpdater

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Verifica che il file di configurazione riporti l'indirizzo di ogni servizio web del programma
    ''' (le impostazioni di tipo WebServiceUrl di My.Settings) e aggiunge quelli che mancano con
    ''' l'indirizzo in uso, così che si possano cambiare dal file. Senza file di configurazione, o se
    ''' non si può scrivere, non fa nulla.
    ''' </summary>
    Public Shared Sub Verifica_AggiornaServizio()
        Try
            Dim doc As XmlDocument = CaricaConfig()
            If doc Is Nothing Then Exit Sub

            Dim modificato As Boolean = False
            For Each prop As PropertyInfo In GetType(My.MySettings).GetProperties()
                Dim speciale = CType(Attribute.GetCustomAttribute(prop, GetType(SpecialSettingAttribute)), SpecialSettingAttribute)
                If speciale Is Nothing OrElse speciale.SpecialSetting <> SpecialSetting.WebServiceUrl Then Continue For
                If NodoImpostazione(doc, prop.Name, False) Is Nothing Then
                    Dim valore As XmlNode = NodoImpostazione(doc, prop.Name, True)
                    If valore Is Nothing Then Exit Sub
                    valore.InnerText = CStr(prop.GetValue(My.Settings, Nothing))
                    modificato = True
                End If
            Next

            If modificato Then doc.Save(PercorsoConfig())
        Catch ex As Exception
            LogErrore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Registra la nuova stringa di connessione al database principale nel file di configurazione
    ''' (sezione connectionStrings e/o applicationSettings, dove il file la tiene) e la rende subito
    ''' attiva per il programma in esecuzione. Le eccezioni di scrittura arrivano al chiamante.
    ''' </summary>
    Public Shared Sub AggiornaStringaConnessione(ByVal nuovaStringa As String)
        Dim doc As XmlDocument = CaricaConfig()
        If doc Is Nothing Then
            doc = New XmlDocument()
            doc.LoadXml("<?xml version=""1.0"" encoding=""utf-8""?><configuration></configuration>")
        End If

        Dim nomeConn As String = GetType(My.MySettings).FullName & ".AMDatabaseConnectionString"
        Dim conn As XmlElement = CType(doc.SelectSingleNode("/configuration/connectionStrings/add[@name='" & nomeConn & "']"), XmlElement)
        Dim valore As XmlNode = NodoImpostazione(doc, "AMDatabaseConnectionString", False)

        If conn Is Nothing AndAlso valore Is Nothing Then
            Dim sezione As XmlNode = doc.SelectSingleNode("/configuration/connectionStrings")
            If sezione Is Nothing Then sezione = doc.DocumentElement.AppendChild(doc.CreateElement("connectionStrings"))
            conn = doc.CreateElement("add")
            conn.SetAttribute("name", nomeConn)
            conn.SetAttribute("providerName", "System.Data.SqlClient")
            sezione.AppendChild(conn)
        End If
        If conn IsNot Nothing Then conn.SetAttribute("connectionString", nuovaStringa)
        If valore IsNot Nothing Then valore.InnerText = nuovaStringa

        doc.Save(PercorsoConfig())
        ConfigurationManager.RefreshSection("connectionStrings")

        ' Il valore in memoria è quello che leggono DB_connessione e i TableAdapter.
        My.Settings("AMDatabaseConnectionString") = nuovaStringa
    End Sub

    Private Shared Function PercorsoConfig() As String
        Return AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
    End Function

    Private Shared Function CaricaConfig() As XmlDocument
        Dim percorso As String = PercorsoConfig()
        If String.IsNullOrEmpty(percorso) OrElse Not File.Exists(percorso) Then Return Nothing
        Dim doc As New XmlDocument()
        doc.PreserveWhitespace = True
        doc.Load(percorso)
        Return doc
    End Function

    ''' <summary>
    ''' Nodo value dell'impostazione nome in applicationSettings/&lt;sezione di My.Settings&gt;.
    ''' Con crea True aggiunge l'impostazione che manca, ma solo dentro una sezione già presente
    ''' (una sezione nuova andrebbe dichiarata anche in configSections).
    ''' </summary>
    Private Shared Function NodoImpostazione(ByVal doc As XmlDocument, ByVal nome As String, ByVal crea As Boolean) As XmlNode
        Dim sezione As XmlNode = doc.SelectSingleNode("/configuration/applicationSettings/" & GetType(My.MySettings).FullName)
        If sezione Is Nothing Then Return Nothing
        Dim valore As XmlNode = sezione.SelectSingleNode("setting[@name='" & nome & "']/value")
        If valore IsNot Nothing OrElse Not crea Then Return valore

        Dim impostazione As XmlElement = doc.CreateElement("setting")
        impostazione.SetAttribute("name", nome)
        impostazione.SetAttribute("serializeAs", "String")
        sezione.AppendChild(impostazione)
        Return impostazione.AppendChild(doc.CreateElement("value"))
    End Function

End Class
