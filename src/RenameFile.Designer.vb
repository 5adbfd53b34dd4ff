<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RenameFile
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Butadd = New System.Windows.Forms.Button()
        Me.Butdel = New System.Windows.Forms.Button()
        Me.CbBarea = New System.Windows.Forms.ComboBox()
        Me.CbBaction = New System.Windows.Forms.ComboBox()
        Me.TBtext = New System.Windows.Forms.TextBox()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.Lbtext = New System.Windows.Forms.Label()
        Me.Lbindex = New System.Windows.Forms.Label()
        Me.NUDindex = New System.Windows.Forms.NumericUpDown()
        Me.Pnindex = New System.Windows.Forms.Panel()
        Me.Pnlength = New System.Windows.Forms.Panel()
        Me.NUDlength = New System.Windows.Forms.NumericUpDown()
        Me.Lblength = New System.Windows.Forms.Label()
        Me.Pnadd = New System.Windows.Forms.Panel()
        Me.Pnreplace = New System.Windows.Forms.Panel()
        Me.TBwith = New System.Windows.Forms.TextBox()
        Me.TBreplace = New System.Windows.Forms.TextBox()
        Me.Lbreplace = New System.Windows.Forms.Label()
        Me.RBspace = New System.Windows.Forms.RadioButton()
        Me.RBothersymbols = New System.Windows.Forms.RadioButton()
        Me.RBmarksymbols = New System.Windows.Forms.RadioButton()
        Me.TBmarksymbols = New System.Windows.Forms.TextBox()
        Me.GBfirstofwordupper = New System.Windows.Forms.GroupBox()
        Me.Lbnote2 = New System.Windows.Forms.Label()
        Me.Lbnote1 = New System.Windows.Forms.Label()
        Me.Butcheck = New System.Windows.Forms.Button()
        Me.Lbbwc = New System.Windows.Forms.Label()
        Me.TBbwc = New System.Windows.Forms.TextBox()
        Me.Pnbwc = New System.Windows.Forms.Panel()
        Me.Buth1 = New System.Windows.Forms.Button()
        Me.CBuppercase = New System.Windows.Forms.CheckBox()
        Me.Pnbwn = New System.Windows.Forms.Panel()
        Me.NUDbwn = New System.Windows.Forms.NumericUpDown()
        Me.Lbbwn = New System.Windows.Forms.Label()
        Me.NUDpad = New System.Windows.Forms.NumericUpDown()
        Me.Lbpad = New System.Windows.Forms.Label()
        Me.Pnpad = New System.Windows.Forms.Panel()
        Me.Butslall = New System.Windows.Forms.Button()
        Me.Butslnone = New System.Windows.Forms.Button()
        Me.Pnaddstt = New System.Windows.Forms.Panel()
        Me.TBaddstt = New System.Windows.Forms.TextBox()
        Me.Lbaddstt = New System.Windows.Forms.Label()
        Me.Lb1 = New System.Windows.Forms.Label()
        Me.TBfilter = New System.Windows.Forms.TextBox()
        CType(Me.NUDindex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnindex.SuspendLayout()
        Me.Pnlength.SuspendLayout()
        CType(Me.NUDlength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnadd.SuspendLayout()
        Me.Pnreplace.SuspendLayout()
        Me.GBfirstofwordupper.SuspendLayout()
        Me.Pnbwc.SuspendLayout()
        Me.Pnbwn.SuspendLayout()
        CType(Me.NUDbwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDpad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnpad.SuspendLayout()
        Me.Pnaddstt.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(282, 12)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(300, 359)
        Me.LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Tên hiện giờ"
        Me.ColumnHeader1.Width = 135
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Tên mới"
        Me.ColumnHeader2.Width = 135
        '
        'Butadd
        '
        Me.Butadd.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Butadd.Location = New System.Drawing.Point(276, 377)
        Me.Butadd.Name = "Butadd"
        Me.Butadd.Size = New System.Drawing.Size(75, 23)
        Me.Butadd.TabIndex = 1
        Me.Butadd.Text = "Thêm"
        Me.Butadd.UseVisualStyleBackColor = True
        '
        'Butdel
        '
        Me.Butdel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Butdel.Location = New System.Drawing.Point(357, 377)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(75, 23)
        Me.Butdel.TabIndex = 2
        Me.Butdel.Text = "Xóa"
        Me.Butdel.UseVisualStyleBackColor = True
        '
        'CbBarea
        '
        Me.CbBarea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBarea.FormattingEnabled = True
        Me.CbBarea.Items.AddRange(New Object() {"Toàn bộ tên", "Chỉ phần tên", "Chỉ phần mở rộng"})
        Me.CbBarea.Location = New System.Drawing.Point(18, 12)
        Me.CbBarea.Name = "CbBarea"
        Me.CbBarea.Size = New System.Drawing.Size(250, 21)
        Me.CbBarea.TabIndex = 3
        '
        'CbBaction
        '
        Me.CbBaction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBaction.FormattingEnabled = True
        Me.CbBaction.ItemHeight = 13
        Me.CbBaction.Items.AddRange(New Object() {"Thêm vào ở đầu tiên", "Thêm vào ở cuối cùng", "Thêm vào ở vị trí bất kỳ", "", "Xóa ở đầu tiên", "Xóa ở cuối cùng", "Xóa ở vị trí bất kỳ", "", "Lấy 1 số ký tự ở đầu tiên", "Lấy 1 số ký tự ở cuối cùng", "Lấy 1 số ký tự ở vị trí bất kỳ", "", "Đổi ký tự bất kỳ", "", "Đổi thành chữ thường", "Đổi thành CHỮ HOA", "Đổi ký tự đầu tiên thành hoa", "Đổi ký tự đầ" & _
                "u tiên của mỗi từ thành hoa", "Đảo ngược chữ thường <-> CHỮ HOA", "", "Đảo ngược các ký tự", "", "Tạo thành danh sách sắp xếp theo chữ cái", "Tạo thành danh sách sắp xếp theo chữ số", "Thêm số thứ tự là chữ cái vào tên", "Thêm số thứ tự là chữ số vào tên"})
        Me.CbBaction.Location = New System.Drawing.Point(18, 39)
        Me.CbBaction.MaxDropDownItems = 30
        Me.CbBaction.Name = "CbBaction"
        Me.CbBaction.Size = New System.Drawing.Size(250, 21)
        Me.CbBaction.TabIndex = 3
        '
        'TBtext
        '
        Me.TBtext.Location = New System.Drawing.Point(61, 0)
        Me.TBtext.Name = "TBtext"
        Me.TBtext.Size = New System.Drawing.Size(200, 20)
        Me.TBtext.TabIndex = 4
        '
        'OFD
        '
        Me.OFD.Filter = "*.*|*.*"
        Me.OFD.Multiselect = True
        '
        'ButOK
        '
        Me.ButOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButOK.Location = New System.Drawing.Point(58, 377)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 6
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'Lbtext
        '
        Me.Lbtext.AutoSize = True
        Me.Lbtext.Location = New System.Drawing.Point(0, 3)
        Me.Lbtext.Name = "Lbtext"
        Me.Lbtext.Size = New System.Drawing.Size(55, 13)
        Me.Lbtext.TabIndex = 7
        Me.Lbtext.Text = "Thêm vào"
        '
        'Lbindex
        '
        Me.Lbindex.AutoSize = True
        Me.Lbindex.Location = New System.Drawing.Point(0, 2)
        Me.Lbindex.Name = "Lbindex"
        Me.Lbindex.Size = New System.Drawing.Size(29, 13)
        Me.Lbindex.TabIndex = 9
        Me.Lbindex.Text = "Vị trí"
        '
        'NUDindex
        '
        Me.NUDindex.Location = New System.Drawing.Point(61, 0)
        Me.NUDindex.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NUDindex.Name = "NUDindex"
        Me.NUDindex.Size = New System.Drawing.Size(100, 20)
        Me.NUDindex.TabIndex = 10
        Me.NUDindex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pnindex
        '
        Me.Pnindex.AutoSize = True
        Me.Pnindex.Controls.Add(Me.NUDindex)
        Me.Pnindex.Controls.Add(Me.Lbindex)
        Me.Pnindex.Location = New System.Drawing.Point(5, 131)
        Me.Pnindex.Name = "Pnindex"
        Me.Pnindex.Size = New System.Drawing.Size(164, 23)
        Me.Pnindex.TabIndex = 11
        Me.Pnindex.Visible = False
        '
        'Pnlength
        '
        Me.Pnlength.AutoSize = True
        Me.Pnlength.Controls.Add(Me.NUDlength)
        Me.Pnlength.Controls.Add(Me.Lblength)
        Me.Pnlength.Location = New System.Drawing.Point(5, 102)
        Me.Pnlength.Name = "Pnlength"
        Me.Pnlength.Size = New System.Drawing.Size(164, 23)
        Me.Pnlength.TabIndex = 12
        Me.Pnlength.Visible = False
        '
        'NUDlength
        '
        Me.NUDlength.Location = New System.Drawing.Point(61, 0)
        Me.NUDlength.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NUDlength.Name = "NUDlength"
        Me.NUDlength.Size = New System.Drawing.Size(100, 20)
        Me.NUDlength.TabIndex = 10
        Me.NUDlength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lblength
        '
        Me.Lblength.AutoSize = True
        Me.Lblength.Location = New System.Drawing.Point(-3, 2)
        Me.Lblength.Name = "Lblength"
        Me.Lblength.Size = New System.Drawing.Size(46, 13)
        Me.Lblength.TabIndex = 9
        Me.Lblength.Text = "Số ký tự"
        '
        'Pnadd
        '
        Me.Pnadd.AutoSize = True
        Me.Pnadd.Controls.Add(Me.TBtext)
        Me.Pnadd.Controls.Add(Me.Lbtext)
        Me.Pnadd.Location = New System.Drawing.Point(5, 73)
        Me.Pnadd.Name = "Pnadd"
        Me.Pnadd.Size = New System.Drawing.Size(264, 23)
        Me.Pnadd.TabIndex = 13
        Me.Pnadd.Visible = False
        '
        'Pnreplace
        '
        Me.Pnreplace.AutoSize = True
        Me.Pnreplace.Controls.Add(Me.TBwith)
        Me.Pnreplace.Controls.Add(Me.TBreplace)
        Me.Pnreplace.Controls.Add(Me.Lbreplace)
        Me.Pnreplace.Location = New System.Drawing.Point(578, 446)
        Me.Pnreplace.Name = "Pnreplace"
        Me.Pnreplace.Size = New System.Drawing.Size(264, 49)
        Me.Pnreplace.TabIndex = 14
        Me.Pnreplace.Visible = False
        '
        'TBwith
        '
        Me.TBwith.Location = New System.Drawing.Point(61, 26)
        Me.TBwith.Name = "TBwith"
        Me.TBwith.Size = New System.Drawing.Size(200, 20)
        Me.TBwith.TabIndex = 8
        '
        'TBreplace
        '
        Me.TBreplace.Location = New System.Drawing.Point(61, 0)
        Me.TBreplace.Name = "TBreplace"
        Me.TBreplace.Size = New System.Drawing.Size(200, 20)
        Me.TBreplace.TabIndex = 4
        '
        'Lbreplace
        '
        Me.Lbreplace.AutoSize = True
        Me.Lbreplace.Location = New System.Drawing.Point(0, 3)
        Me.Lbreplace.Name = "Lbreplace"
        Me.Lbreplace.Size = New System.Drawing.Size(49, 39)
        Me.Lbreplace.TabIndex = 7
        Me.Lbreplace.Text = "Thay thế" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bằng"
        '
        'RBspace
        '
        Me.RBspace.AutoSize = True
        Me.RBspace.Checked = True
        Me.RBspace.Location = New System.Drawing.Point(6, 19)
        Me.RBspace.Name = "RBspace"
        Me.RBspace.Size = New System.Drawing.Size(85, 17)
        Me.RBspace.TabIndex = 15
        Me.RBspace.TabStop = True
        Me.RBspace.Text = "ký tự trắng ' '"
        Me.RBspace.UseVisualStyleBackColor = True
        '
        'RBothersymbols
        '
        Me.RBothersymbols.AutoSize = True
        Me.RBothersymbols.Location = New System.Drawing.Point(6, 42)
        Me.RBothersymbols.Name = "RBothersymbols"
        Me.RBothersymbols.Size = New System.Drawing.Size(123, 17)
        Me.RBothersymbols.TabIndex = 16
        Me.RBothersymbols.Text = "tất cả dấu chấm câu"
        Me.RBothersymbols.UseVisualStyleBackColor = True
        '
        'RBmarksymbols
        '
        Me.RBmarksymbols.AutoSize = True
        Me.RBmarksymbols.Location = New System.Drawing.Point(6, 65)
        Me.RBmarksymbols.Name = "RBmarksymbols"
        Me.RBmarksymbols.Size = New System.Drawing.Size(262, 17)
        Me.RBmarksymbols.TabIndex = 17
        Me.RBmarksymbols.Text = "những (nhóm) ký tự sau ( phân biệt = dấu cách ' ' )"
        Me.RBmarksymbols.UseVisualStyleBackColor = True
        '
        'TBmarksymbols
        '
        Me.TBmarksymbols.Location = New System.Drawing.Point(34, 85)
        Me.TBmarksymbols.Margin = New System.Windows.Forms.Padding(0)
        Me.TBmarksymbols.Name = "TBmarksymbols"
        Me.TBmarksymbols.Size = New System.Drawing.Size(200, 20)
        Me.TBmarksymbols.TabIndex = 18
        '
        'GBfirstofwordupper
        '
        Me.GBfirstofwordupper.AutoSize = True
        Me.GBfirstofwordupper.Controls.Add(Me.RBspace)
        Me.GBfirstofwordupper.Controls.Add(Me.TBmarksymbols)
        Me.GBfirstofwordupper.Controls.Add(Me.RBmarksymbols)
        Me.GBfirstofwordupper.Controls.Add(Me.RBothersymbols)
        Me.GBfirstofwordupper.Location = New System.Drawing.Point(578, 459)
        Me.GBfirstofwordupper.Margin = New System.Windows.Forms.Padding(0)
        Me.GBfirstofwordupper.Name = "GBfirstofwordupper"
        Me.GBfirstofwordupper.Size = New System.Drawing.Size(274, 121)
        Me.GBfirstofwordupper.TabIndex = 20
        Me.GBfirstofwordupper.TabStop = False
        Me.GBfirstofwordupper.Text = "Đánh dấu bởi"
        Me.GBfirstofwordupper.Visible = False
        '
        'Lbnote2
        '
        Me.Lbnote2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Lbnote2.Location = New System.Drawing.Point(0, 442)
        Me.Lbnote2.Name = "Lbnote2"
        Me.Lbnote2.Size = New System.Drawing.Size(594, 26)
        Me.Lbnote2.TabIndex = 21
        Me.Lbnote2.Text = "Quan trọng : Bạn đừng thêm những tập tin nằm ở những thư mục khác nhau" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chương trình không được viết c" & _
            "ho trường hợp này"
        '
        'Lbnote1
        '
        Me.Lbnote1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbnote1.Location = New System.Drawing.Point(0, 403)
        Me.Lbnote1.Name = "Lbnote1"
        Me.Lbnote1.Size = New System.Drawing.Size(269, 36)
        Me.Lbnote1.TabIndex = 22
        Me.Lbnote1.Text = "Bạn nên bấm nút kiểm tra để coi những tập tin sẽ không được đổi tên do trùng nhau"
        '
        'Butcheck
        '
        Me.Butcheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Butcheck.Location = New System.Drawing.Point(139, 377)
        Me.Butcheck.Name = "Butcheck"
        Me.Butcheck.Size = New System.Drawing.Size(75, 23)
        Me.Butcheck.TabIndex = 23
        Me.Butcheck.Text = "Kiểm tra"
        Me.Butcheck.UseVisualStyleBackColor = True
        '
        'Lbbwc
        '
        Me.Lbbwc.AutoSize = True
        Me.Lbbwc.Location = New System.Drawing.Point(-3, 3)
        Me.Lbbwc.Name = "Lbbwc"
        Me.Lbbwc.Size = New System.Drawing.Size(62, 13)
        Me.Lbbwc.TabIndex = 24
        Me.Lbbwc.Text = "Bắt đầu với"
        '
        'TBbwc
        '
        Me.TBbwc.Location = New System.Drawing.Point(65, 0)
        Me.TBbwc.Name = "TBbwc"
        Me.TBbwc.Size = New System.Drawing.Size(100, 20)
        Me.TBbwc.TabIndex = 25
        Me.TBbwc.Text = "b"
        Me.TBbwc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pnbwc
        '
        Me.Pnbwc.AutoSize = True
        Me.Pnbwc.Controls.Add(Me.Buth1)
        Me.Pnbwc.Controls.Add(Me.CBuppercase)
        Me.Pnbwc.Controls.Add(Me.TBbwc)
        Me.Pnbwc.Controls.Add(Me.Lbbwc)
        Me.Pnbwc.Location = New System.Drawing.Point(5, 215)
        Me.Pnbwc.Name = "Pnbwc"
        Me.Pnbwc.Size = New System.Drawing.Size(274, 23)
        Me.Pnbwc.TabIndex = 26
        '
        'Buth1
        '
        Me.Buth1.Location = New System.Drawing.Point(248, 0)
        Me.Buth1.Name = "Buth1"
        Me.Buth1.Size = New System.Drawing.Size(20, 20)
        Me.Buth1.TabIndex = 27
        Me.Buth1.Text = "?"
        Me.Buth1.UseVisualStyleBackColor = True
        '
        'CBuppercase
        '
        Me.CBuppercase.AutoSize = True
        Me.CBuppercase.Location = New System.Drawing.Point(171, 2)
        Me.CBuppercase.Name = "CBuppercase"
        Me.CBuppercase.Size = New System.Drawing.Size(66, 17)
        Me.CBuppercase.TabIndex = 26
        Me.CBuppercase.Text = "Chữ hoa"
        Me.CBuppercase.UseVisualStyleBackColor = True
        '
        'Pnbwn
        '
        Me.Pnbwn.AutoSize = True
        Me.Pnbwn.Controls.Add(Me.NUDbwn)
        Me.Pnbwn.Controls.Add(Me.Lbbwn)
        Me.Pnbwn.Location = New System.Drawing.Point(5, 244)
        Me.Pnbwn.Name = "Pnbwn"
        Me.Pnbwn.Size = New System.Drawing.Size(168, 23)
        Me.Pnbwn.TabIndex = 27
        '
        'NUDbwn
        '
        Me.NUDbwn.Location = New System.Drawing.Point(65, 0)
        Me.NUDbwn.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NUDbwn.Name = "NUDbwn"
        Me.NUDbwn.Size = New System.Drawing.Size(100, 20)
        Me.NUDbwn.TabIndex = 25
        Me.NUDbwn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDbwn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lbbwn
        '
        Me.Lbbwn.AutoSize = True
        Me.Lbbwn.Location = New System.Drawing.Point(-3, 3)
        Me.Lbbwn.Name = "Lbbwn"
        Me.Lbbwn.Size = New System.Drawing.Size(62, 13)
        Me.Lbbwn.TabIndex = 24
        Me.Lbbwn.Text = "Bắt đầu với"
        '
        'NUDpad
        '
        Me.NUDpad.Location = New System.Drawing.Point(115, 0)
        Me.NUDpad.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDpad.Name = "NUDpad"
        Me.NUDpad.Size = New System.Drawing.Size(50, 20)
        Me.NUDpad.TabIndex = 27
        Me.NUDpad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDpad.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lbpad
        '
        Me.Lbpad.AutoSize = True
        Me.Lbpad.Location = New System.Drawing.Point(0, 5)
        Me.Lbpad.Name = "Lbpad"
        Me.Lbpad.Size = New System.Drawing.Size(80, 13)
        Me.Lbpad.TabIndex = 26
        Me.Lbpad.Text = "Số ký tự ít nhất"
        '
        'Pnpad
        '
        Me.Pnpad.AutoSize = True
        Me.Pnpad.Controls.Add(Me.NUDpad)
        Me.Pnpad.Controls.Add(Me.Lbpad)
        Me.Pnpad.Location = New System.Drawing.Point(5, 271)
        Me.Pnpad.Name = "Pnpad"
        Me.Pnpad.Size = New System.Drawing.Size(168, 23)
        Me.Pnpad.TabIndex = 28
        '
        'Butslall
        '
        Me.Butslall.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Butslall.Location = New System.Drawing.Point(438, 377)
        Me.Butslall.Name = "Butslall"
        Me.Butslall.Size = New System.Drawing.Size(75, 23)
        Me.Butslall.TabIndex = 29
        Me.Butslall.Text = "Chọn hết"
        Me.Butslall.UseVisualStyleBackColor = True
        '
        'Butslnone
        '
        Me.Butslnone.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Butslnone.Location = New System.Drawing.Point(519, 377)
        Me.Butslnone.Name = "Butslnone"
        Me.Butslnone.Size = New System.Drawing.Size(75, 23)
        Me.Butslnone.TabIndex = 30
        Me.Butslnone.Text = "Bỏ hết"
        Me.Butslnone.UseVisualStyleBackColor = True
        '
        'Pnaddstt
        '
        Me.Pnaddstt.AutoSize = True
        Me.Pnaddstt.Controls.Add(Me.TBaddstt)
        Me.Pnaddstt.Controls.Add(Me.Lbaddstt)
        Me.Pnaddstt.Location = New System.Drawing.Point(5, 172)
        Me.Pnaddstt.Name = "Pnaddstt"
        Me.Pnaddstt.Size = New System.Drawing.Size(209, 39)
        Me.Pnaddstt.TabIndex = 31
        '
        'TBaddstt
        '
        Me.TBaddstt.Location = New System.Drawing.Point(6, 16)
        Me.TBaddstt.Name = "TBaddstt"
        Me.TBaddstt.Size = New System.Drawing.Size(200, 20)
        Me.TBaddstt.TabIndex = 1
        '
        'Lbaddstt
        '
        Me.Lbaddstt.AutoSize = True
        Me.Lbaddstt.Location = New System.Drawing.Point(3, 0)
        Me.Lbaddstt.Name = "Lbaddstt"
        Me.Lbaddstt.Size = New System.Drawing.Size(184, 13)
        Me.Lbaddstt.TabIndex = 0
        Me.Lbaddstt.Text = "Thể hiện bằng ký tự # . VD : myfile_#"
        '
        'Lb1
        '
        Me.Lb1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(279, 403)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(107, 13)
        Me.Lb1.TabIndex = 32
        Me.Lb1.Text = "Filter , vd : *.txt;*.bmp"
        '
        'TBfilter
        '
        Me.TBfilter.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TBfilter.Location = New System.Drawing.Point(282, 419)
        Me.TBfilter.Name = "TBfilter"
        Me.TBfilter.Size = New System.Drawing.Size(300, 20)
        Me.TBfilter.TabIndex = 33
        Me.TBfilter.Text = "*.*"
        '
        'RenameFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(594, 468)
        Me.Controls.Add(Me.TBfilter)
        Me.Controls.Add(Me.Lb1)
        Me.Controls.Add(Me.Pnaddstt)
        Me.Controls.Add(Me.Butslnone)
        Me.Controls.Add(Me.Butslall)
        Me.Controls.Add(Me.GBfirstofwordupper)
        Me.Controls.Add(Me.Pnbwc)
        Me.Controls.Add(Me.Pnpad)
        Me.Controls.Add(Me.Pnbwn)
        Me.Controls.Add(Me.Butcheck)
        Me.Controls.Add(Me.Lbnote1)
        Me.Controls.Add(Me.Lbnote2)
        Me.Controls.Add(Me.Pnreplace)
        Me.Controls.Add(Me.Pnadd)
        Me.Controls.Add(Me.Pnlength)
        Me.Controls.Add(Me.Pnindex)
        Me.Controls.Add(Me.Butadd)
        Me.Controls.Add(Me.Butdel)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.CbBaction)
        Me.Controls.Add(Me.CbBarea)
        Me.Controls.Add(Me.LV)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "RenameFile"
        Me.Text = "RegToy - Rename Files"
        CType(Me.NUDindex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnindex.ResumeLayout(False)
        Me.Pnindex.PerformLayout()
        Me.Pnlength.ResumeLayout(False)
        Me.Pnlength.PerformLayout()
        CType(Me.NUDlength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnadd.ResumeLayout(False)
        Me.Pnadd.PerformLayout()
        Me.Pnreplace.ResumeLayout(False)
        Me.Pnreplace.PerformLayout()
        Me.GBfirstofwordupper.ResumeLayout(False)
        Me.GBfirstofwordupper.PerformLayout()
        Me.Pnbwc.ResumeLayout(False)
        Me.Pnbwc.PerformLayout()
        Me.Pnbwn.ResumeLayout(False)
        Me.Pnbwn.PerformLayout()
        CType(Me.NUDbwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDpad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnpad.ResumeLayout(False)
        Me.Pnpad.PerformLayout()
        Me.Pnaddstt.ResumeLayout(False)
        Me.Pnaddstt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Butadd As System.Windows.Forms.Button
    Friend WithEvents Butdel As System.Windows.Forms.Button
    Friend WithEvents CbBarea As System.Windows.Forms.ComboBox
    Friend WithEvents CbBaction As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents TBtext As System.Windows.Forms.TextBox
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents Lbtext As System.Windows.Forms.Label
    Friend WithEvents Lbindex As System.Windows.Forms.Label
    Friend WithEvents NUDindex As System.Windows.Forms.NumericUpDown
    Friend WithEvents Pnindex As System.Windows.Forms.Panel
    Friend WithEvents Pnlength As System.Windows.Forms.Panel
    Friend WithEvents NUDlength As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lblength As System.Windows.Forms.Label
    Friend WithEvents Pnadd As System.Windows.Forms.Panel
    Friend WithEvents Pnreplace As System.Windows.Forms.Panel
    Friend WithEvents TBwith As System.Windows.Forms.TextBox
    Friend WithEvents TBreplace As System.Windows.Forms.TextBox
    Friend WithEvents Lbreplace As System.Windows.Forms.Label
    Friend WithEvents RBspace As System.Windows.Forms.RadioButton
    Friend WithEvents RBothersymbols As System.Windows.Forms.RadioButton
    Friend WithEvents RBmarksymbols As System.Windows.Forms.RadioButton
    Friend WithEvents TBmarksymbols As System.Windows.Forms.TextBox
    Friend WithEvents GBfirstofwordupper As System.Windows.Forms.GroupBox
    Friend WithEvents Lbnote2 As System.Windows.Forms.Label
    Friend WithEvents Lbnote1 As System.Windows.Forms.Label
    Friend WithEvents Butcheck As System.Windows.Forms.Button
    Friend WithEvents Lbbwc As System.Windows.Forms.Label
    Friend WithEvents TBbwc As System.Windows.Forms.TextBox
    Friend WithEvents Pnbwc As System.Windows.Forms.Panel
    Friend WithEvents Pnbwn As System.Windows.Forms.Panel
    Friend WithEvents NUDbwn As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbbwn As System.Windows.Forms.Label
    Friend WithEvents CBuppercase As System.Windows.Forms.CheckBox
    Friend WithEvents Lbpad As System.Windows.Forms.Label
    Friend WithEvents NUDpad As System.Windows.Forms.NumericUpDown
    Friend WithEvents Pnpad As System.Windows.Forms.Panel
    Friend WithEvents Buth1 As System.Windows.Forms.Button
    Friend WithEvents Butslall As System.Windows.Forms.Button
    Friend WithEvents Butslnone As System.Windows.Forms.Button
    Friend WithEvents Pnaddstt As System.Windows.Forms.Panel
    Friend WithEvents TBaddstt As System.Windows.Forms.TextBox
    Friend WithEvents Lbaddstt As System.Windows.Forms.Label
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents TBfilter As System.Windows.Forms.TextBox
End Class
