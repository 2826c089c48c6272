Imports ObveVik.Mod_AggiornamentiTabella

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

    Private pathCartellaDBLocale As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base disposal sits in Finally so it still runs if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form. 
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblVersione = New System.Windows.Forms.Label()
        Me.Version = New System.Windows.Forms.Label()
        Me.DataSet11 = New ObveVik.DataSet1()
        Me.Panel2.SuspendLayout()
        CType(Me.DataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Controls.Add(Me.lblMsg)
        Me.Panel2.Controls.Add(Me.lblVersione)
        Me.Panel2.Controls.Add(Me.Version)
        Me.Panel2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel2.Location = New System.Drawing.Point(4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(354, 71)
        Me.Panel2.TabIndex = 4
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 51)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(336, 14)
        Me.ProgressBar1.TabIndex = 780
        Me.ProgressBar1.Visible = False
        '
        'lblMsg
        '
        Me.lblMsg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.lblMsg.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.White
        Me.lblMsg.Location = New System.Drawing.Point(9, 6)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(336, 24)
        Me.lblMsg.TabIndex = 535
        Me.lblMsg.Text = "Aggiornamento archivi"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersione
        '
        Me.lblVersione.AutoSize = True
        Me.lblVersione.Location = New System.Drawing.Point(131, 34)
        Me.lblVersione.Name = "lblVersione"
        Me.lblVersione.Size = New System.Drawing.Size(54, 13)
        Me.lblVersione.TabIndex = 534
        Me.lblVersione.Text = "Versione:"
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Version.Location = New System.Drawing.Point(17, 34)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(96, 13)
        Me.Version.TabIndex = 533
        Me.Version.Text = "Versione {0}.{1:00}"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Version.Visible = False
        '
        'DataSet11
        '
        Me.DataSet11.DataSetName = "DataSet1"
        Me.DataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'FormAggiornamenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(362, 80)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAggiornamenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiornamento tabelle Database"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisSelmagazzinoInVBDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AggAutomDaPrzBase1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents lblVersione As System.Windows.Forms.Label
    Friend WithEvents DataSet11 As ObveVik.DataSet1
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As ProgressBar

    ''' <summary>
    ''' If the update cannot start, the form closes before Aggiorna runs. Otherwise Aggiorna ends by
    ''' closing the form itself, so the window never stays open after loading.
    ''' </summary>
    Private Sub FormAggiornamenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblVersione.Text = "Versione: " & Application.ProductVersion
        If Not AvviaAggiornamentoTabelle(DB_connessione.GetConnectionString) Then
            Close()
            Exit Sub
        End If
        lblMsg.BackColor = Color.Red
        Me.Aggiorna()

    End Sub
    Private Sub AggiornaTipoPagamentoSoloSeNecessario()

        ' The column is changed only when the table and column both exist and the type, size or
        ' nullability differ. max_length counts bytes, so 600 matches nvarchar(300) at two bytes
        ' per character.
        VariabiliGlobali.cl._sql_comando("IF OBJECT_ID(N'dbo.TabPagamenti', N'U') IS NOT NULL AND EXISTS (     SELECT 1     FROM sys.columns AS c     WHERE c.object_id = OBJECT_ID(N'dbo.TabPagamenti', N'U')       AND c.name = N'TipoPagamento'       AND       (           TYPE_NAME(c.user_type_id) <> N'nvarchar'           OR c.max_length <> 600           OR c.is_nullable <> 1       ) ) BEGIN     ALTER TABLE dbo.TabPagamenti     ALTER COLUMN TipoPagamento nvarchar(300) NULL; END;")
    End Sub
    Public Sub Aggiorna()
        Try
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()
            Dim versioneCorrente As String = Application.ProductVersion

            Dim NumVersione As String
            Dim oldVersione As Single

            Call CreaColNumVersione()
            NumVersione = Trim(cl.sqlScalar_str_stringaConnCorrente("SELECT NumVersione FROM TAB_PARAMETRI", DB_connessione.GetConnectionString))

            ' A blank stored value counts as version 0. The update procedure then starts from the
            ' lowest version.
            If VerificaLunghezzaNulla.Len2(NumVersione) = 0 Then
                oldVersione = 0
            Else
                ' CSng parses with the current culture. A value it cannot convert throws, and the
                ' Catch shows the message.
                oldVersione = CSng(NumVersione)
            End If
            ' A False result skips the version write, but Finally still restores the cursor and
            ' closes the form.
            If Not Me.ProceduraAggiornamento(oldVersione) Then
                Exit Sub
            End If

            ' The new version is written only after the updates succeed. After a failure, the next
            ' start reads the old number again.
            cl.UpdateSql("UPDATE TAB_PARAMETRI SET [NumVersione] = '" & Trim(versioneCorrente) & "'", DB_connessione.GetConnectionString)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Me.Cursor = Cursors.Default
            Try
                ' The check reads the backing field rather than the Attendere property, because
                ' reading the My.Forms property would create a new instance just to close it.
                If My.Forms.m_Attendere IsNot Nothing Then Attendere.Close()
            Catch

            End Try
            ' Close always runs, on success, early exit or error.
            Close()

        End Try
    End Sub

End Class
