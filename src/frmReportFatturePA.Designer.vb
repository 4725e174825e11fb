<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportFatturePA
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportFatturePA))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlTitolo = New System.Windows.Forms.Panel()
        Me.lblConnection = New System.Windows.Forms.Label()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.picLogoNetBar = New System.Windows.Forms.PictureBox()
        Me.dgDati = New System.Windows.Forms.DataGridView()
        Me.imgSelect = New System.Windows.Forms.DataGridViewImageColumn()
        Me.id_doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uuid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_des = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Destinatario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Totale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitPayment = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Pagato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Stato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatoIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Pdf = New System.Windows.Forms.DataGridViewImageColumn()
        Me.nota_credito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.tTimer = New System.Windows.Forms.Timer(Me.components)
        Me.btnFattureAcquisto = New System.Windows.Forms.Button()
        Me.btnFattureVendita = New System.Windows.Forms.Button()
        Me.btnSincronizza = New System.Windows.Forms.Button()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.cmbStato = New System.Windows.Forms.ComboBox()
        Me.cmbAnno = New System.Windows.Forms.ComboBox()
        Me.lblLicenza = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.picProgress = New System.Windows.Forms.PictureBox()
        Me.btnConservazioneDigitale = New System.Windows.Forms.Button()
        Me.btnImportaXML = New System.Windows.Forms.Button()
        Me.btnFileXML = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.pnlTitolo.SuspendLayout()
        CType(Me.picLogoNetBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTitolo
        '
        Me.pnlTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlTitolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlTitolo.Controls.Add(Me.lblConnection)
        Me.pnlTitolo.Controls.Add(Me.lblTitolo)
        Me.pnlTitolo.Controls.Add(Me.btnChiudi)
        Me.pnlTitolo.Controls.Add(Me.picLogoNetBar)
        Me.pnlTitolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitolo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitolo.Name = "pnlTitolo"
        Me.pnlTitolo.Size = New System.Drawing.Size(1024, 40)
        Me.pnlTitolo.TabIndex = 10
        '
        'lblConnection
        '
        Me.lblConnection.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblConnection.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblConnection.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnection.ForeColor = System.Drawing.Color.Black
        Me.lblConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblConnection.Location = New System.Drawing.Point(524, 0)
        Me.lblConnection.Name = "lblConnection"
        Me.lblConnection.Size = New System.Drawing.Size(450, 40)
        Me.lblConnection.TabIndex = 1
        Me.lblConnection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblTitolo.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTitolo.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(44, 0)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(474, 40)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Fatturazione Elettronica"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnChiudi.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.btnChiudi.FlatAppearance.BorderSize = 0
        Me.btnChiudi.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.btnChiudi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.Image = CType(resources.GetObject("btnChiudi.Image"), System.Drawing.Image)
        Me.btnChiudi.Location = New System.Drawing.Point(974, 0)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(50, 40)
        Me.btnChiudi.TabIndex = 2
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'picLogoNetBar
        '
        Me.picLogoNetBar.BackColor = System.Drawing.Color.Transparent
        Me.picLogoNetBar.BackgroundImage = CType(resources.GetObject("picLogoNetBar.BackgroundImage"), System.Drawing.Image)
        Me.picLogoNetBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picLogoNetBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogoNetBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLogoNetBar.Location = New System.Drawing.Point(0, 0)
        Me.picLogoNetBar.Name = "picLogoNetBar"
        Me.picLogoNetBar.Size = New System.Drawing.Size(44, 40)
        Me.picLogoNetBar.TabIndex = 25
        Me.picLogoNetBar.TabStop = False
        '
        'dgDati
        '
        Me.dgDati.AllowUserToAddRows = False
        Me.dgDati.AllowUserToDeleteRows = False
        Me.dgDati.AllowUserToOrderColumns = True
        Me.dgDati.AllowUserToResizeColumns = False
        Me.dgDati.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgDati.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDati.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDati.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDati.ColumnHeadersHeight = 32
        Me.dgDati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgDati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.imgSelect, Me.id_doc, Me.uuid, Me.TipoDocumento, Me.Data, Me.Numero, Me.id_des, Me.Destinatario, Me.Codice, Me.Totale, Me.SplitPayment, Me.Pagato, Me.Stato, Me.StatoIcon, Me.Pdf, Me.nota_credito})
        Me.dgDati.EnableHeadersVisualStyles = False
        Me.dgDati.GridColor = System.Drawing.Color.LightGray
        Me.dgDati.Location = New System.Drawing.Point(8, 91)
        Me.dgDati.MultiSelect = False
        Me.dgDati.Name = "dgDati"
        Me.dgDati.ReadOnly = True
        Me.dgDati.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgDati.RowHeadersWidth = 32
        Me.dgDati.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgDati.RowTemplate.Height = 32
        Me.dgDati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDati.ShowCellErrors = False
        Me.dgDati.ShowCellToolTips = False
        Me.dgDati.ShowEditingIcon = False
        Me.dgDati.ShowRowErrors = False
        Me.dgDati.Size = New System.Drawing.Size(1009, 612)
        Me.dgDati.TabIndex = 4
        '
        'imgSelect
        '
        Me.imgSelect.HeaderText = ""
        Me.imgSelect.Image = CType(resources.GetObject("imgSelect.Image"), System.Drawing.Image)
        Me.imgSelect.Name = "imgSelect"
        Me.imgSelect.ReadOnly = True
        Me.imgSelect.Width = 32
        '
        'id_doc
        '
        Me.id_doc.HeaderText = "id_doc"
        Me.id_doc.Name = "id_doc"
        Me.id_doc.ReadOnly = True
        Me.id_doc.Visible = False
        '
        'uuid
        '
        Me.uuid.HeaderText = "uuid"
        Me.uuid.Name = "uuid"
        Me.uuid.ReadOnly = True
        Me.uuid.Visible = False
        '
        'TipoDocumento
        '
        Me.TipoDocumento.HeaderText = "Tipo"
        Me.TipoDocumento.Name = "TipoDocumento"
        Me.TipoDocumento.ReadOnly = True
        Me.TipoDocumento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TipoDocumento.Visible = False
        Me.TipoDocumento.Width = 50
        '
        'Data
        '
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Data.DefaultCellStyle = DataGridViewCellStyle3
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Data.Width = 120
        '
        'Numero
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Numero.DefaultCellStyle = DataGridViewCellStyle4
        Me.Numero.HeaderText = "Numero"
        Me.Numero.Name = "Numero"
        Me.Numero.ReadOnly = True
        Me.Numero.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Numero.Width = 140
        '
        'id_des
        '
        Me.id_des.HeaderText = "id_des"
        Me.id_des.Name = "id_des"
        Me.id_des.ReadOnly = True
        Me.id_des.Visible = False
        '
        'Destinatario
        '
        Me.Destinatario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Destinatario.HeaderText = "Destinatario"
        Me.Destinatario.MinimumWidth = 150
        Me.Destinatario.Name = "Destinatario"
        Me.Destinatario.ReadOnly = True
        Me.Destinatario.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Codice
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.DefaultCellStyle = DataGridViewCellStyle5
        Me.Codice.HeaderText = "Codice Destinatario"
        Me.Codice.Name = "Codice"
        Me.Codice.ReadOnly = True
        Me.Codice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Codice.Width = 180
        '
        'Totale
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Totale.DefaultCellStyle = DataGridViewCellStyle6
        Me.Totale.HeaderText = "Totale"
        Me.Totale.Name = "Totale"
        Me.Totale.ReadOnly = True
        Me.Totale.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Totale.Width = 110
        '
        'SplitPayment
        '
        Me.SplitPayment.HeaderText = "Split"
        Me.SplitPayment.Name = "SplitPayment"
        Me.SplitPayment.ReadOnly = True
        Me.SplitPayment.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SplitPayment.Visible = False
        Me.SplitPayment.Width = 65
        '
        'Pagato
        '
        Me.Pagato.HeaderText = "Pagato"
        Me.Pagato.Name = "Pagato"
        Me.Pagato.ReadOnly = True
        Me.Pagato.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Pagato.Visible = False
        Me.Pagato.Width = 65
        '
        'Stato
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stato.DefaultCellStyle = DataGridViewCellStyle7
        Me.Stato.HeaderText = "Stato SDI"
        Me.Stato.Name = "Stato"
        Me.Stato.ReadOnly = True
        Me.Stato.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Stato.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Stato.Width = 130
        '
        'StatoIcon
        '
        Me.StatoIcon.HeaderText = ""
        Me.StatoIcon.Name = "StatoIcon"
        Me.StatoIcon.ReadOnly = True
        Me.StatoIcon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StatoIcon.Width = 32
        '
        'Pdf
        '
        Me.Pdf.HeaderText = ""
        Me.Pdf.Name = "Pdf"
        Me.Pdf.ReadOnly = True
        Me.Pdf.Width = 32
        '
        'nota_credito
        '
        Me.nota_credito.HeaderText = "nota_credito"
        Me.nota_credito.Name = "nota_credito"
        Me.nota_credito.ReadOnly = True
        Me.nota_credito.Visible = False
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.ForeColor = System.Drawing.Color.Black
        Me.pnlBottom.Location = New System.Drawing.Point(0, 755)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1024, 5)
        Me.pnlBottom.TabIndex = 9
        '
        'tTimer
        '
        Me.tTimer.Enabled = True
        '
        'btnFattureAcquisto
        '
        Me.btnFattureAcquisto.BackColor = System.Drawing.Color.Gainsboro
        Me.btnFattureAcquisto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnFattureAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFattureAcquisto.FlatAppearance.BorderSize = 0
        Me.btnFattureAcquisto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFattureAcquisto.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFattureAcquisto.ForeColor = System.Drawing.Color.DimGray
        Me.btnFattureAcquisto.Location = New System.Drawing.Point(225, 51)
        Me.btnFattureAcquisto.Name = "btnFattureAcquisto"
        Me.btnFattureAcquisto.Size = New System.Drawing.Size(200, 40)
        Me.btnFattureAcquisto.TabIndex = 1
        Me.btnFattureAcquisto.Text = "&NOTE CREDITO"
        Me.btnFattureAcquisto.UseVisualStyleBackColor = False
        '
        'btnFattureVendita
        '
        Me.btnFattureVendita.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.btnFattureVendita.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnFattureVendita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFattureVendita.FlatAppearance.BorderSize = 0
        Me.btnFattureVendita.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFattureVendita.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFattureVendita.ForeColor = System.Drawing.Color.White
        Me.btnFattureVendita.Location = New System.Drawing.Point(8, 51)
        Me.btnFattureVendita.Name = "btnFattureVendita"
        Me.btnFattureVendita.Size = New System.Drawing.Size(200, 40)
        Me.btnFattureVendita.TabIndex = 0
        Me.btnFattureVendita.Text = "&FATTURE VENDITA"
        Me.btnFattureVendita.UseVisualStyleBackColor = False
        '
        'btnSincronizza
        '
        Me.btnSincronizza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSincronizza.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.btnSincronizza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSincronizza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSincronizza.FlatAppearance.BorderSize = 0
        Me.btnSincronizza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSincronizza.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSincronizza.ForeColor = System.Drawing.Color.White
        Me.btnSincronizza.Location = New System.Drawing.Point(787, 709)
        Me.btnSincronizza.Name = "btnSincronizza"
        Me.btnSincronizza.Size = New System.Drawing.Size(230, 40)
        Me.btnSincronizza.TabIndex = 6
        Me.btnSincronizza.Text = "&SINCRONIZZA FATTURE"
        Me.btnSincronizza.UseVisualStyleBackColor = False
        '
        'pBar
        '
        Me.pBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pBar.Location = New System.Drawing.Point(8, 663)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(1009, 40)
        Me.pBar.TabIndex = 5
        Me.pBar.Visible = False
        '
        'cmbStato
        '
        Me.cmbStato.AllowDrop = True
        Me.cmbStato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStato.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStato.FormattingEnabled = True
        Me.cmbStato.Items.AddRange(New Object() {"FX - Fatture aperte", "FI - Fatture da inviare", "FC - Fatture consegnate", "FA - Fatture accettate", "FS - Fatture scartate", "FT - Visualizza tutto"})
        Me.cmbStato.Location = New System.Drawing.Point(669, 54)
        Me.cmbStato.Name = "cmbStato"
        Me.cmbStato.Size = New System.Drawing.Size(348, 31)
        Me.cmbStato.TabIndex = 3
        '
        'cmbAnno
        '
        Me.cmbAnno.AllowDrop = True
        Me.cmbAnno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAnno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnno.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnno.FormattingEnabled = True
        Me.cmbAnno.Items.AddRange(New Object() {"2026", "2025", "2024", "2023", "2022", "2021", "2020", "2019"})
        Me.cmbAnno.Location = New System.Drawing.Point(568, 54)
        Me.cmbAnno.Name = "cmbAnno"
        Me.cmbAnno.Size = New System.Drawing.Size(95, 31)
        Me.cmbAnno.TabIndex = 2
        '
        'lblLicenza
        '
        Me.lblLicenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLicenza.BackColor = System.Drawing.Color.Transparent
        Me.lblLicenza.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenza.ForeColor = System.Drawing.Color.Black
        Me.lblLicenza.Location = New System.Drawing.Point(8, 709)
        Me.lblLicenza.Name = "lblLicenza"
        Me.lblLicenza.Size = New System.Drawing.Size(1009, 40)
        Me.lblLicenza.TabIndex = 11
        Me.lblLicenza.Text = "[]"
        Me.lblLicenza.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 32
        '
        'picProgress
        '
        Me.picProgress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picProgress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picProgress.Location = New System.Drawing.Point(416, 308)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(197, 190)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picProgress.TabIndex = 7
        Me.picProgress.TabStop = False
        '
        'btnConservazioneDigitale
        '
        Me.btnConservazioneDigitale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnConservazioneDigitale.BackColor = System.Drawing.Color.SteelBlue
        Me.btnConservazioneDigitale.BackgroundImage = CType(resources.GetObject("btnConservazioneDigitale.BackgroundImage"), System.Drawing.Image)
        Me.btnConservazioneDigitale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnConservazioneDigitale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConservazioneDigitale.FlatAppearance.BorderSize = 0
        Me.btnConservazioneDigitale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConservazioneDigitale.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConservazioneDigitale.ForeColor = System.Drawing.Color.White
        Me.btnConservazioneDigitale.Location = New System.Drawing.Point(8, 709)
        Me.btnConservazioneDigitale.Name = "btnConservazioneDigitale"
        Me.btnConservazioneDigitale.Size = New System.Drawing.Size(48, 40)
        Me.btnConservazioneDigitale.TabIndex = 7
        Me.btnConservazioneDigitale.UseVisualStyleBackColor = False
        '
        'btnImportaXML
        '
        Me.btnImportaXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportaXML.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnImportaXML.BackgroundImage = CType(resources.GetObject("btnImportaXML.BackgroundImage"), System.Drawing.Image)
        Me.btnImportaXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnImportaXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImportaXML.FlatAppearance.BorderSize = 0
        Me.btnImportaXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportaXML.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportaXML.ForeColor = System.Drawing.Color.White
        Me.btnImportaXML.Location = New System.Drawing.Point(116, 709)
        Me.btnImportaXML.Name = "btnImportaXML"
        Me.btnImportaXML.Size = New System.Drawing.Size(48, 40)
        Me.btnImportaXML.TabIndex = 8
        Me.btnImportaXML.UseVisualStyleBackColor = False
        '
        'btnFileXML
        '
        Me.btnFileXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFileXML.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.btnFileXML.BackgroundImage = CType(resources.GetObject("btnFileXML.BackgroundImage"), System.Drawing.Image)
        Me.btnFileXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFileXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFileXML.FlatAppearance.BorderSize = 0
        Me.btnFileXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileXML.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFileXML.ForeColor = System.Drawing.Color.White
        Me.btnFileXML.Location = New System.Drawing.Point(62, 709)
        Me.btnFileXML.Name = "btnFileXML"
        Me.btnFileXML.Size = New System.Drawing.Size(48, 40)
        Me.btnFileXML.TabIndex = 8
        Me.btnFileXML.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = ""
        Me.DataGridViewImageColumn2.Image = CType(resources.GetObject("DataGridViewImageColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn2.Width = 32
        '
        'frmReportFatturePA
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1024, 760)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbAnno)
        Me.Controls.Add(Me.cmbStato)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.btnSincronizza)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.btnFattureVendita)
        Me.Controls.Add(Me.btnFattureAcquisto)
        Me.Controls.Add(Me.btnConservazioneDigitale)
        Me.Controls.Add(Me.btnImportaXML)
        Me.Controls.Add(Me.btnFileXML)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.dgDati)
        Me.Controls.Add(Me.pnlTitolo)
        Me.Controls.Add(Me.lblLicenza)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportFatturePA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fatturazione Elettronica"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTitolo.ResumeLayout(False)
        CType(Me.picLogoNetBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTitolo As System.Windows.Forms.Panel
    Friend WithEvents dgDati As System.Windows.Forms.DataGridView
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents btnStampa80 As System.Windows.Forms.Button
    Friend WithEvents btnFileXML As System.Windows.Forms.Button
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents tTimer As System.Windows.Forms.Timer
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lblConnection As System.Windows.Forms.Label
    Friend WithEvents btnFattureAcquisto As System.Windows.Forms.Button
    Friend WithEvents btnFattureVendita As System.Windows.Forms.Button
    Friend WithEvents btnSincronizza As System.Windows.Forms.Button
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btnConservazioneDigitale As System.Windows.Forms.Button
    Friend WithEvents cmbStato As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAnno As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents picLogoNetBar As System.Windows.Forms.PictureBox
    Friend WithEvents btnImportaXML As System.Windows.Forms.Button
    Friend WithEvents lblLicenza As System.Windows.Forms.Label
    Friend WithEvents imgSelect As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents id_doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents uuid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_des As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Destinatario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Totale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitPayment As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Pagato As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Stato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatoIcon As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Pdf As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents nota_credito As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
