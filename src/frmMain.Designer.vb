<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fraMainPannel = New System.Windows.Forms.Panel()
        Me.lblServiceUpto = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblRegisterNow = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtToPage = New System.Windows.Forms.TextBox()
        Me.txtFromPage = New System.Windows.Forms.TextBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKeyWords = New System.Windows.Forms.TextBox()
        Me.txtCityName = New System.Windows.Forms.TextBox()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEncryptDate = New System.Windows.Forms.TextBox()
        Me.dtpServerDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpAMCDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpTodayDate = New System.Windows.Forms.DateTimePicker()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdOpenWeb = New System.Windows.Forms.Button()
        Me.fraMainPannel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraMainPannel
        '
        Me.fraMainPannel.BackColor = System.Drawing.Color.LightSkyBlue
        Me.fraMainPannel.Controls.Add(Me.lblServiceUpto)
        Me.fraMainPannel.Controls.Add(Me.Panel2)
        Me.fraMainPannel.Controls.Add(Me.lblRegisterNow)
        Me.fraMainPannel.Controls.Add(Me.Label5)
        Me.fraMainPannel.Controls.Add(Me.Label4)
        Me.fraMainPannel.Controls.Add(Me.txtToPage)
        Me.fraMainPannel.Controls.Add(Me.txtFromPage)
        Me.fraMainPannel.Controls.Add(Me.cmdDelete)
        Me.fraMainPannel.Controls.Add(Me.Label3)
        Me.fraMainPannel.Controls.Add(Me.Label2)
        Me.fraMainPannel.Controls.Add(Me.txtKeyWords)
        Me.fraMainPannel.Controls.Add(Me.txtCityName)
        Me.fraMainPannel.Controls.Add(Me.cboCountry)
        Me.fraMainPannel.Controls.Add(Me.GroupBox1)
        Me.fraMainPannel.Controls.Add(Me.cmdExport)
        Me.fraMainPannel.Controls.Add(Me.lblTotal)
        Me.fraMainPannel.Controls.Add(Me.Grid)
        Me.fraMainPannel.Controls.Add(Me.Label1)
        Me.fraMainPannel.Controls.Add(Me.cmdClose)
        Me.fraMainPannel.Controls.Add(Me.cmdOpenWeb)
        Me.fraMainPannel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraMainPannel.Location = New System.Drawing.Point(0, 0)
        Me.fraMainPannel.Name = "fraMainPannel"
        Me.fraMainPannel.Size = New System.Drawing.Size(1063, 562)
        Me.fraMainPannel.TabIndex = 3
        '
        'lblServiceUpto
        '
        Me.lblServiceUpto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblServiceUpto.AutoSize = True
        Me.lblServiceUpto.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.lblServiceUpto.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceUpto.ForeColor = System.Drawing.Color.White
        Me.lblServiceUpto.Location = New System.Drawing.Point(681, 503)
        Me.lblServiceUpto.Name = "lblServiceUpto"
        Me.lblServiceUpto.Size = New System.Drawing.Size(0, 18)
        Me.lblServiceUpto.TabIndex = 129
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Gold
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblMobile)
        Me.Panel2.Controls.Add(Me.lblWebsite)
        Me.Panel2.Controls.Add(Me.lblCompanyName)
        Me.Panel2.Location = New System.Drawing.Point(-1, 537)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1064, 25)
        Me.Panel2.TabIndex = 60
        '
        'lblMobile
        '
        Me.lblMobile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(859, 2)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(0, 18)
        Me.lblMobile.TabIndex = 60
        '
        'lblWebsite
        '
        Me.lblWebsite.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(421, 3)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(0, 18)
        Me.lblWebsite.TabIndex = 59
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.Location = New System.Drawing.Point(12, 3)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(0, 18)
        Me.lblCompanyName.TabIndex = 58
        '
        'lblRegisterNow
        '
        Me.lblRegisterNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRegisterNow.AutoSize = True
        Me.lblRegisterNow.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegisterNow.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblRegisterNow.Location = New System.Drawing.Point(553, 498)
        Me.lblRegisterNow.Name = "lblRegisterNow"
        Me.lblRegisterNow.Size = New System.Drawing.Size(96, 19)
        Me.lblRegisterNow.TabIndex = 59
        Me.lblRegisterNow.Text = "Register Now"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(480, 498)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 18)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "To :"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(315, 498)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 18)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Scrap Page From :"
        '
        'txtToPage
        '
        Me.txtToPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtToPage.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToPage.Location = New System.Drawing.Point(512, 494)
        Me.txtToPage.Name = "txtToPage"
        Me.txtToPage.Size = New System.Drawing.Size(35, 27)
        Me.txtToPage.TabIndex = 56
        Me.txtToPage.Text = "20"
        Me.txtToPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFromPage
        '
        Me.txtFromPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFromPage.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromPage.Location = New System.Drawing.Point(434, 494)
        Me.txtFromPage.Name = "txtFromPage"
        Me.txtFromPage.Size = New System.Drawing.Size(40, 27)
        Me.txtFromPage.TabIndex = 55
        Me.txtFromPage.Text = "1"
        Me.txtFromPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = System.Drawing.Color.Brown
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.Color.White
        Me.cmdDelete.Location = New System.Drawing.Point(160, 490)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(142, 32)
        Me.cmdDelete.TabIndex = 54
        Me.cmdDelete.Text = "Clear All Data"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(537, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 18)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Enter Keywords"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(238, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 18)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Enter City Name"
        '
        'txtKeyWords
        '
        Me.txtKeyWords.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKeyWords.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeyWords.Location = New System.Drawing.Point(526, 26)
        Me.txtKeyWords.Name = "txtKeyWords"
        Me.txtKeyWords.Size = New System.Drawing.Size(343, 26)
        Me.txtKeyWords.TabIndex = 1
        '
        'txtCityName
        '
        Me.txtCityName.BackColor = System.Drawing.Color.White
        Me.txtCityName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCityName.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCityName.Location = New System.Drawing.Point(234, 26)
        Me.txtCityName.Name = "txtCityName"
        Me.txtCityName.Size = New System.Drawing.Size(286, 26)
        Me.txtCityName.TabIndex = 0
        '
        'cboCountry
        '
        Me.cboCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCountry.BackColor = System.Drawing.Color.White
        Me.cboCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCountry.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboCountry.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Items.AddRange(New Object() {"Afghanistan", "Albania", "Algeria", "American Samoa", "Andorra", "Angola", "Anguilla", "Antigua and Barbuda", "Argentine Republic", "Armenia", "Aruba", "Ascension", "Australia", "Australian External Territories", "Austria", "Azerbaijani Republic", "Bahamas", "Bahrain", "Bangladesh", "Barbados", "Belarus", "Belgium", "Belize", "Benin", "Bermuda", "Bhutan", "Bolivia", "Bosnia and Herzegovina", "Botswana", "Brazil", "British Virgin Islands", "Brunei Darussalam", "Bulgaria", "Burkina Faso", "Burundi", "Cambodia", "Cameroon", "Canada", "Cape Verde", "Cayman Islands", "Central African Republic", "Chad", "Chile", "China", "Colombia", "Comoros", "Congo", "Cook Islands", "Costa Rica", "Croatia", "Cuba", "Cyprus", "Czech Republic", "Democratic Peoples Republic of Korea", "Democratic Republic of the Congo", "Denmark", "Diego Garcia", "Djibouti", "Dominica", "Dominican Republic", "East Timor", "Ecuador", "Egypt", "El Salvador", "Equatorial Guinea", "Eritrea", "Estonia", "Ethiopia", "Falkland Islands", "Faroe Islands", "Fiji", "Finland", "France", "French Guiana", "French Polynesia", "Gabonese Republic", "Gambia", "Georgia", "Germany", "Ghana", "Gibraltar", "Greece", "Greenland", "Grenada", "Guadeloupe", "Guam", "Guatemala", "Guinea", "Guinea-Bissau", "Guyana", "Haiti", "Honduras", "Hongkong", "Hungary", "Iceland", "India", "Indonesia", "Inmarsat", "Inmarsat", "Inmarsat", "Inmarsat", "Inmarsat SNAC", "International Freephone Service", "Iran", "Iraq", "Ireland", "Israel", "Italy", "Jamaica", "Japan", "Jordan", "Kazakstan", "Kenya", "Kiribati", "Korea", "Kuwait", "Kyrgyz Republic", "Lao Peoples Democratic Republic", "Latvia", "Lebanon", "Lesotho", "Liberia", "Libya", "Liechtenstein", "Lithuania", "Luxembourg", "Macau", "Madagascar", "Malawi", "Malaysia", "Maldives", "Mali", "Malta", "Marshall Islands", "Martinique", "Mauritania", "Mauritius", "Mayotte", "Mexico", "Micronesia", "Moldova", "Monaco", "Mongolia", "Montserrat", "Morocco", "Mozambique", "Myanmar", "Namibia", "Nauru", "Nepal", "Netherlands", "Netherlands Antilles", "New Caledonia", "New Zealand", "Nicaragua", "Niger", "Nigeria", "Niue", "Northern Mariana Islands", "Norway", "Oman", "Pakistan", "Palau", "Panama", "Papua New Guinea", "Paraguay", "Peru", "Philippines", "Poland", "Portugal", "Puerto Rico", "Qatar", "Reunion", "Romania", "Russian Federation", "Rwandese Republic", "Saint Helena", "Saint Kitts and Nevis", "Saint Lucia", "Saint Pierre and Miquelon", "Saint Vincent and the Grenadines", "Samoa", "San Marino", "Sao Tome and Principe", "Saudi Arabia", "Senegal", "Seychelles", "Sierra Leone", "Singapore", "Slovak Republic", "Slovenia", "Solomon Islands", "Somali Democratic Republic", "South Africa", "Spain", "Sri Lanka", "Sudan", "Suriname", "Swaziland", "Sweden", "Switzerland", "Syrian Arab Republic", "Tajikistan", "Tanzania", "Tanzania", "Thailand", "The Former Yugoslav Republic of Macedonia", "Togolese Republic", "Tokelau", "Tonga", "Trinidad and Tobago", "Tunisia", "Turkey", "Turkmenistan", "Turks and Caicos Islands", "Tuvalu", "Uganda", "Ukraine", "United Arab Emirates", "United Kingdom of Great Britain and Northern Ireland", "United States of America", "United States Virgin Islands", "Uruguay", "Uzbekistan", "Vanuatu", "Vatican City State", "Vatican City State", "Venezuela", "Viet Nam", "Wallis and Futuna", "Yemen", "Yugoslavia", "Zambia", "Zimbabwe"})
        Me.cboCountry.Location = New System.Drawing.Point(12, 26)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(216, 26)
        Me.cboCountry.Sorted = True
        Me.cboCountry.TabIndex = 0
        Me.cboCountry.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEncryptDate)
        Me.GroupBox1.Controls.Add(Me.dtpServerDate)
        Me.GroupBox1.Controls.Add(Me.dtpAMCDate)
        Me.GroupBox1.Controls.Add(Me.dtpTodayDate)
        Me.GroupBox1.Controls.Add(Me.txtURL)
        Me.GroupBox1.Location = New System.Drawing.Point(379, 158)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(28, 25)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'txtEncryptDate
        '
        Me.txtEncryptDate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEncryptDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEncryptDate.Location = New System.Drawing.Point(36, 19)
        Me.txtEncryptDate.Name = "txtEncryptDate"
        Me.txtEncryptDate.Size = New System.Drawing.Size(34, 22)
        Me.txtEncryptDate.TabIndex = 26
        '
        'dtpServerDate
        '
        Me.dtpServerDate.CustomFormat = "dd-MM-yyyy"
        Me.dtpServerDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpServerDate.Location = New System.Drawing.Point(123, 55)
        Me.dtpServerDate.Name = "dtpServerDate"
        Me.dtpServerDate.Size = New System.Drawing.Size(61, 20)
        Me.dtpServerDate.TabIndex = 25
        '
        'dtpAMCDate
        '
        Me.dtpAMCDate.CustomFormat = "dd-MM-yyyy"
        Me.dtpAMCDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAMCDate.Location = New System.Drawing.Point(6, 73)
        Me.dtpAMCDate.Name = "dtpAMCDate"
        Me.dtpAMCDate.Size = New System.Drawing.Size(61, 20)
        Me.dtpAMCDate.TabIndex = 24
        '
        'dtpTodayDate
        '
        Me.dtpTodayDate.CustomFormat = "dd-MM-yyyy"
        Me.dtpTodayDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTodayDate.Location = New System.Drawing.Point(133, 7)
        Me.dtpTodayDate.Name = "dtpTodayDate"
        Me.dtpTodayDate.Size = New System.Drawing.Size(61, 20)
        Me.dtpTodayDate.TabIndex = 23
        '
        'txtURL
        '
        Me.txtURL.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURL.Location = New System.Drawing.Point(59, 37)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(82, 26)
        Me.txtURL.TabIndex = 1
        Me.txtURL.Text = resources.GetString("txtURL.Text")
        '
        'cmdExport
        '
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExport.BackColor = System.Drawing.Color.Brown
        Me.cmdExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExport.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.ForeColor = System.Drawing.Color.White
        Me.cmdExport.Location = New System.Drawing.Point(12, 490)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(142, 32)
        Me.cmdExport.TabIndex = 47
        Me.cmdExport.Text = "Export to Excel"
        Me.cmdExport.UseVisualStyleBackColor = False
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Brown
        Me.lblTotal.Location = New System.Drawing.Point(927, 498)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(119, 18)
        Me.lblTotal.TabIndex = 46
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(211, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.Location = New System.Drawing.Point(12, 58)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(211, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(1039, 426)
        Me.Grid.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 18)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Select Country"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.Location = New System.Drawing.Point(966, 20)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 32)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "Stop"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdOpenWeb
        '
        Me.cmdOpenWeb.BackColor = System.Drawing.Color.Firebrick
        Me.cmdOpenWeb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpenWeb.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpenWeb.ForeColor = System.Drawing.Color.White
        Me.cmdOpenWeb.Location = New System.Drawing.Point(875, 20)
        Me.cmdOpenWeb.Name = "cmdOpenWeb"
        Me.cmdOpenWeb.Size = New System.Drawing.Size(85, 32)
        Me.cmdOpenWeb.TabIndex = 2
        Me.cmdOpenWeb.Text = "Get Data"
        Me.cmdOpenWeb.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1063, 562)
        Me.Controls.Add(Me.fraMainPannel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Google Map Data Extractor (#080824)"
        Me.fraMainPannel.ResumeLayout(False)
        Me.fraMainPannel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraMainPannel As System.Windows.Forms.Panel
    Friend WithEvents cmdOpenWeb As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents txtCityName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKeyWords As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtToPage As System.Windows.Forms.TextBox
    Friend WithEvents txtFromPage As System.Windows.Forms.TextBox
    Friend WithEvents lblRegisterNow As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents dtpServerDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAMCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTodayDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEncryptDate As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceUpto As System.Windows.Forms.Label

End Class
