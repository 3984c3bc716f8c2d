Partial Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'TextBox427


        Me.TextBox427.Size = New System.Drawing.Size(91, 20)
        Me.TextBox427.TabIndex = 20
        Me.TextBox427.WordWrap = False
        '
        'TextBox428


        Me.TextBox428.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox428.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox428.Location = New System.Drawing.Point(681, 590)
        Me.TextBox428.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox428.Name = "TextBox428"
        Me.TextBox428.ReadOnly = True
        Me.TextBox428.Size = New System.Drawing.Size(75, 20)
        Me.TextBox428.TabIndex = 20
        Me.TextBox428.WordWrap = False
        '
        'TextBox429


        Me.TextBox429.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox429.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox429.Location = New System.Drawing.Point(784, 680)
        Me.TextBox429.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox429.Name = "TextBox429"
        Me.TextBox429.ReadOnly = True
        Me.TextBox429.Size = New System.Drawing.Size(91, 20)
        Me.TextBox429.TabIndex = 20
        Me.TextBox429.WordWrap = False
        '
        'TextBox430


        Me.TextBox430.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox430.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox430.Location = New System.Drawing.Point(902, 530)
        Me.TextBox430.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox430.Name = "TextBox430"
        Me.TextBox430.ReadOnly = True
        Me.TextBox430.Size = New System.Drawing.Size(75, 20)
        Me.TextBox430.TabIndex = 20
        Me.TextBox430.WordWrap = False
        '
        'TextBox431


        Me.TextBox431.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox431.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox431.Location = New System.Drawing.Point(784, 650)
        Me.TextBox431.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox431.Name = "TextBox431"
        Me.TextBox431.ReadOnly = True
        Me.TextBox431.Size = New System.Drawing.Size(91, 20)
        Me.TextBox431.TabIndex = 20
        Me.TextBox431.WordWrap = False
        '
        'TextBox432


        Me.TextBox432.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox432.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox432.Location = New System.Drawing.Point(681, 560)
        Me.TextBox432.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox432.Name = "TextBox432"
        Me.TextBox432.ReadOnly = True
        Me.TextBox432.Size = New System.Drawing.Size(75, 20)
        Me.TextBox432.TabIndex = 20
        Me.TextBox432.WordWrap = False
        '
        'TextBox433


        Me.TextBox433.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox433.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox433.Location = New System.Drawing.Point(784, 620)
        Me.TextBox433.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox433.Name = "TextBox433"
        Me.TextBox433.ReadOnly = True
        Me.TextBox433.Size = New System.Drawing.Size(91, 20)
        Me.TextBox433.TabIndex = 20
        Me.TextBox433.WordWrap = False
        '
        'Label600


        Me.Label600.AutoSize = True
        Me.Label600.Location = New System.Drawing.Point(23, 503)
        Me.Label600.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label600.Name = "Label600"
        Me.Label600.Size = New System.Drawing.Size(28, 17)
        Me.Label600.TabIndex = 19
        Me.Label600.Text = "13."
        '
        'TextBox434


        Me.TextBox434.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox434.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox434.Location = New System.Drawing.Point(576, 749)
        Me.TextBox434.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox434.Name = "TextBox434"
        Me.TextBox434.Size = New System.Drawing.Size(75, 20)
        Me.TextBox434.TabIndex = 20
        Me.TextBox434.WordWrap = False
        '
        'TextBox435


        Me.TextBox435.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox435.Location = New System.Drawing.Point(576, 710)
        Me.TextBox435.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox435.Name = "TextBox435"
        Me.TextBox435.Size = New System.Drawing.Size(75, 20)
        Me.TextBox435.TabIndex = 20
        Me.TextBox435.WordWrap = False
        '
        'TextBox436


        Me.TextBox436.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox436.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox436.Location = New System.Drawing.Point(784, 590)
        Me.TextBox436.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox436.Name = "TextBox436"
        Me.TextBox436.ReadOnly = True
        Me.TextBox436.Size = New System.Drawing.Size(91, 20)
        Me.TextBox436.TabIndex = 20
        Me.TextBox436.WordWrap = False
        '
        'TextBox437


        Me.TextBox437.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox437.Location = New System.Drawing.Point(576, 680)
        Me.TextBox437.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox437.Name = "TextBox437"
        Me.TextBox437.Size = New System.Drawing.Size(75, 20)
        Me.TextBox437.TabIndex = 20
        Me.TextBox437.WordWrap = False
        '
        'TextBox438


        Me.TextBox438.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox438.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox438.Location = New System.Drawing.Point(681, 530)
        Me.TextBox438.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox438.Name = "TextBox438"
        Me.TextBox438.ReadOnly = True
        Me.TextBox438.Size = New System.Drawing.Size(75, 20)
        Me.TextBox438.TabIndex = 20
        Me.TextBox438.WordWrap = False
        '
        'TextBox439


        Me.TextBox439.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox439.Location = New System.Drawing.Point(576, 650)
        Me.TextBox439.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox439.Name = "TextBox439"
        Me.TextBox439.Size = New System.Drawing.Size(75, 20)
        Me.TextBox439.TabIndex = 20
        Me.TextBox439.WordWrap = False
        '
        'TextBox440


        Me.TextBox440.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox440.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox440.Location = New System.Drawing.Point(784, 560)
        Me.TextBox440.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox440.Name = "TextBox440"
        Me.TextBox440.ReadOnly = True
        Me.TextBox440.Size = New System.Drawing.Size(91, 20)
        Me.TextBox440.TabIndex = 20
        Me.TextBox440.WordWrap = False
        '
        'TextBox441


        Me.TextBox441.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox441.Location = New System.Drawing.Point(576, 620)
        Me.TextBox441.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox441.Name = "TextBox441"
        Me.TextBox441.Size = New System.Drawing.Size(75, 20)
        Me.TextBox441.TabIndex = 20
        Me.TextBox441.WordWrap = False
        '
        'TextBox442


        Me.TextBox442.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox442.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox442.Location = New System.Drawing.Point(902, 500)
        Me.TextBox442.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox442.Name = "TextBox442"
        Me.TextBox442.ReadOnly = True
        Me.TextBox442.Size = New System.Drawing.Size(75, 20)
        Me.TextBox442.TabIndex = 20
        Me.TextBox442.WordWrap = False
        '
        'TextBox443


        Me.TextBox443.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox443.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox443.Location = New System.Drawing.Point(473, 749)
        Me.TextBox443.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox443.Name = "TextBox443"
        Me.TextBox443.ReadOnly = True
        Me.TextBox443.Size = New System.Drawing.Size(75, 20)
        Me.TextBox443.TabIndex = 20
        Me.TextBox443.WordWrap = False
        '
        'TextBox444


        Me.TextBox444.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox444.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox444.Location = New System.Drawing.Point(473, 710)
        Me.TextBox444.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox444.Name = "TextBox444"
        Me.TextBox444.ReadOnly = True
        Me.TextBox444.Size = New System.Drawing.Size(75, 20)
        Me.TextBox444.TabIndex = 20
        Me.TextBox444.WordWrap = False
        '
        'TextBox445


        Me.TextBox445.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox445.Location = New System.Drawing.Point(576, 590)
        Me.TextBox445.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox445.Name = "TextBox445"
        Me.TextBox445.Size = New System.Drawing.Size(75, 20)
        Me.TextBox445.TabIndex = 20
        Me.TextBox445.WordWrap = False
        '
        'TextBox446


        Me.TextBox446.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox446.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox446.Location = New System.Drawing.Point(473, 680)
        Me.TextBox446.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox446.Name = "TextBox446"
        Me.TextBox446.ReadOnly = True
        Me.TextBox446.Size = New System.Drawing.Size(75, 20)
        Me.TextBox446.TabIndex = 20
        Me.TextBox446.WordWrap = False
        '
        'TextBox447


        Me.TextBox447.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox447.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox447.Location = New System.Drawing.Point(784, 530)
        Me.TextBox447.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox447.Name = "TextBox447"
        Me.TextBox447.ReadOnly = True
        Me.TextBox447.Size = New System.Drawing.Size(91, 20)
        Me.TextBox447.TabIndex = 20
        Me.TextBox447.WordWrap = False
        '
        'TextBox448


        Me.TextBox448.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox448.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox448.Location = New System.Drawing.Point(473, 650)
        Me.TextBox448.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox448.Name = "TextBox448"
        Me.TextBox448.ReadOnly = True
        Me.TextBox448.Size = New System.Drawing.Size(75, 20)
        Me.TextBox448.TabIndex = 20
        Me.TextBox448.WordWrap = False
        '
        'TextBox449


        Me.TextBox449.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox449.Location = New System.Drawing.Point(576, 560)
        Me.TextBox449.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox449.Name = "TextBox449"
        Me.TextBox449.Size = New System.Drawing.Size(75, 20)
        Me.TextBox449.TabIndex = 20
        Me.TextBox449.WordWrap = False
        '
        'TextBox450


        Me.TextBox450.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox450.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox450.Location = New System.Drawing.Point(473, 620)
        Me.TextBox450.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox450.Name = "TextBox450"
        Me.TextBox450.ReadOnly = True
        Me.TextBox450.Size = New System.Drawing.Size(75, 20)
        Me.TextBox450.TabIndex = 20
        Me.TextBox450.WordWrap = False
        '
        'TextBox451


        Me.TextBox451.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox451.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox451.Location = New System.Drawing.Point(281, 749)
        Me.TextBox451.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox451.Name = "TextBox451"
        Me.TextBox451.Size = New System.Drawing.Size(75, 20)
        Me.TextBox451.TabIndex = 20
        Me.TextBox451.WordWrap = False
        '
        'TextBox452


        Me.TextBox452.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox452.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox452.Location = New System.Drawing.Point(681, 500)
        Me.TextBox452.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox452.Name = "TextBox452"
        Me.TextBox452.ReadOnly = True
        Me.TextBox452.Size = New System.Drawing.Size(75, 20)
        Me.TextBox452.TabIndex = 20
        Me.TextBox452.WordWrap = False
        '
        'TextBox453


        Me.TextBox453.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox453.Location = New System.Drawing.Point(281, 710)
        Me.TextBox453.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox453.Name = "TextBox453"
        Me.TextBox453.Size = New System.Drawing.Size(75, 20)
        Me.TextBox453.TabIndex = 20
        Me.TextBox453.WordWrap = False
        '
        'TextBox454


        Me.TextBox454.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox454.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox454.Location = New System.Drawing.Point(473, 590)
        Me.TextBox454.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox454.Name = "TextBox454"
        Me.TextBox454.ReadOnly = True
        Me.TextBox454.Size = New System.Drawing.Size(75, 20)
        Me.TextBox454.TabIndex = 20
        Me.TextBox454.WordWrap = False
        '
        'TextBox455


        Me.TextBox455.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox455.Location = New System.Drawing.Point(281, 680)
        Me.TextBox455.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox455.Name = "TextBox455"
        Me.TextBox455.Size = New System.Drawing.Size(75, 20)
        Me.TextBox455.TabIndex = 20
        Me.TextBox455.WordWrap = False
        '
        'TextBox456


        Me.TextBox456.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox456.Location = New System.Drawing.Point(576, 530)
        Me.TextBox456.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox456.Name = "TextBox456"
        Me.TextBox456.Size = New System.Drawing.Size(75, 20)
        Me.TextBox456.TabIndex = 20
        Me.TextBox456.WordWrap = False
        '
        'TextBox457


        Me.TextBox457.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox457.Location = New System.Drawing.Point(281, 650)
        Me.TextBox457.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox457.Name = "TextBox457"
        Me.TextBox457.Size = New System.Drawing.Size(75, 20)
        Me.TextBox457.TabIndex = 20
        Me.TextBox457.WordWrap = False
        '
        'TextBox458


        Me.TextBox458.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox458.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox458.Location = New System.Drawing.Point(473, 560)
        Me.TextBox458.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox458.Name = "TextBox458"
        Me.TextBox458.ReadOnly = True
        Me.TextBox458.Size = New System.Drawing.Size(75, 20)
        Me.TextBox458.TabIndex = 20
        Me.TextBox458.WordWrap = False
        '
        'TextBox459


        Me.TextBox459.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox459.Location = New System.Drawing.Point(281, 620)
        Me.TextBox459.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox459.Name = "TextBox459"
        Me.TextBox459.Size = New System.Drawing.Size(75, 20)
        Me.TextBox459.TabIndex = 20
        Me.TextBox459.WordWrap = False
        '
        'TextBox460


        Me.TextBox460.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox460.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox460.Location = New System.Drawing.Point(784, 500)
        Me.TextBox460.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox460.Name = "TextBox460"
        Me.TextBox460.ReadOnly = True
        Me.TextBox460.Size = New System.Drawing.Size(91, 20)
        Me.TextBox460.TabIndex = 20
        Me.TextBox460.WordWrap = False
        '
        'TextBox461


        Me.TextBox461.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox461.Location = New System.Drawing.Point(281, 590)
        Me.TextBox461.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox461.Name = "TextBox461"
        Me.TextBox461.Size = New System.Drawing.Size(75, 20)
        Me.TextBox461.TabIndex = 20
        Me.TextBox461.WordWrap = False
        '
        'TextBox462


        Me.TextBox462.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox462.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox462.Location = New System.Drawing.Point(473, 530)
        Me.TextBox462.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox462.Name = "TextBox462"
        Me.TextBox462.ReadOnly = True
        Me.TextBox462.Size = New System.Drawing.Size(75, 20)
        Me.TextBox462.TabIndex = 20
        Me.TextBox462.WordWrap = False
        '
        'TextBox463


        Me.TextBox463.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox463.Location = New System.Drawing.Point(281, 560)
        Me.TextBox463.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox463.Name = "TextBox463"
        Me.TextBox463.Size = New System.Drawing.Size(75, 20)
        Me.TextBox463.TabIndex = 20
        Me.TextBox463.WordWrap = False
        '
        'TextBox464


        Me.TextBox464.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox464.Location = New System.Drawing.Point(576, 500)
        Me.TextBox464.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox464.Name = "TextBox464"
        Me.TextBox464.Size = New System.Drawing.Size(75, 20)
        Me.TextBox464.TabIndex = 20
        Me.TextBox464.WordWrap = False
        '
        'TextBox465


        Me.TextBox465.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox465.Location = New System.Drawing.Point(281, 530)
        Me.TextBox465.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox465.Name = "TextBox465"
        Me.TextBox465.Size = New System.Drawing.Size(75, 20)
        Me.TextBox465.TabIndex = 20
        Me.TextBox465.WordWrap = False
        '
        'TextBox466


        Me.TextBox466.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox466.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox466.Location = New System.Drawing.Point(473, 500)
        Me.TextBox466.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox466.Name = "TextBox466"
        Me.TextBox466.ReadOnly = True
        Me.TextBox466.Size = New System.Drawing.Size(75, 20)
        Me.TextBox466.TabIndex = 20
        Me.TextBox466.WordWrap = False
        '
        'TextBox467


        Me.TextBox467.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox467.Location = New System.Drawing.Point(281, 500)
        Me.TextBox467.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox467.Name = "TextBox467"
        Me.TextBox467.Size = New System.Drawing.Size(75, 20)
        Me.TextBox467.TabIndex = 20
        Me.TextBox467.WordWrap = False
        '
        'TextBox468


        Me.TextBox468.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox468.Location = New System.Drawing.Point(56, 470)
        Me.TextBox468.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox468.Name = "TextBox468"
        Me.TextBox468.Size = New System.Drawing.Size(204, 20)
        Me.TextBox468.TabIndex = 20
        Me.TextBox468.WordWrap = False
        '
        'TextBox469


        Me.TextBox469.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox469.Location = New System.Drawing.Point(374, 470)
        Me.TextBox469.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox469.Name = "TextBox469"
        Me.TextBox469.Size = New System.Drawing.Size(75, 20)
        Me.TextBox469.TabIndex = 20
        Me.TextBox469.WordWrap = False
        '
        'TextBox470


        Me.TextBox470.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox470.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox470.Location = New System.Drawing.Point(902, 470)
        Me.TextBox470.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox470.Name = "TextBox470"
        Me.TextBox470.ReadOnly = True
        Me.TextBox470.Size = New System.Drawing.Size(75, 20)
        Me.TextBox470.TabIndex = 20
        Me.TextBox470.WordWrap = False
        '
        'TextBox471


        Me.TextBox471.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox471.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox471.Location = New System.Drawing.Point(784, 470)
        Me.TextBox471.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox471.Name = "TextBox471"
        Me.TextBox471.ReadOnly = True
        Me.TextBox471.Size = New System.Drawing.Size(91, 20)
        Me.TextBox471.TabIndex = 20
        Me.TextBox471.WordWrap = False
        '
        'TextBox472


        Me.TextBox472.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox472.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox472.Location = New System.Drawing.Point(473, 470)
        Me.TextBox472.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox472.Name = "TextBox472"
        Me.TextBox472.ReadOnly = True
        Me.TextBox472.Size = New System.Drawing.Size(75, 20)
        Me.TextBox472.TabIndex = 20
        Me.TextBox472.WordWrap = False
        '
        'TextBox473


        Me.TextBox473.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox473.Location = New System.Drawing.Point(281, 470)
        Me.TextBox473.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox473.Name = "TextBox473"
        Me.TextBox473.Size = New System.Drawing.Size(75, 20)
        Me.TextBox473.TabIndex = 20
        Me.TextBox473.WordWrap = False
        '
        'TextBox474


        Me.TextBox474.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox474.Location = New System.Drawing.Point(576, 470)
        Me.TextBox474.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox474.Name = "TextBox474"
        Me.TextBox474.Size = New System.Drawing.Size(75, 20)
        Me.TextBox474.TabIndex = 20
        Me.TextBox474.WordWrap = False
        '
        'TextBox475


        Me.TextBox475.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox475.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox475.Location = New System.Drawing.Point(681, 470)
        Me.TextBox475.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox475.Name = "TextBox475"
        Me.TextBox475.ReadOnly = True
        Me.TextBox475.Size = New System.Drawing.Size(75, 20)
        Me.TextBox475.TabIndex = 20
        Me.TextBox475.WordWrap = False
        '
        'Label601


        Me.Label601.AutoSize = True
        Me.Label601.Location = New System.Drawing.Point(23, 472)
        Me.Label601.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label601.Name = "Label601"
        Me.Label601.Size = New System.Drawing.Size(28, 17)
        Me.Label601.TabIndex = 19
        Me.Label601.Text = "12."
        '
        'TextBox476


        Me.TextBox476.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox476.Location = New System.Drawing.Point(56, 440)
        Me.TextBox476.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox476.Name = "TextBox476"
        Me.TextBox476.Size = New System.Drawing.Size(204, 20)
        Me.TextBox476.TabIndex = 20
        Me.TextBox476.WordWrap = False
        '
        'TextBox477


        Me.TextBox477.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox477.Location = New System.Drawing.Point(374, 440)
        Me.TextBox477.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox477.Name = "TextBox477"
        Me.TextBox477.Size = New System.Drawing.Size(75, 20)
        Me.TextBox477.TabIndex = 20
        Me.TextBox477.WordWrap = False
        '
        'TextBox478


        Me.TextBox478.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox478.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox478.Location = New System.Drawing.Point(784, 440)
        Me.TextBox478.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox478.Name = "TextBox478"
        Me.TextBox478.ReadOnly = True
        Me.TextBox478.Size = New System.Drawing.Size(91, 20)
        Me.TextBox478.TabIndex = 20
        Me.TextBox478.WordWrap = False
        '
        'TextBox479


        Me.TextBox479.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox479.Location = New System.Drawing.Point(281, 440)
        Me.TextBox479.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox479.Name = "TextBox479"
        Me.TextBox479.Size = New System.Drawing.Size(75, 20)
        Me.TextBox479.TabIndex = 20
        Me.TextBox479.WordWrap = False
        '
        'TextBox480


        Me.TextBox480.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox480.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox480.Location = New System.Drawing.Point(681, 440)
        Me.TextBox480.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox480.Name = "TextBox480"
        Me.TextBox480.ReadOnly = True
        Me.TextBox480.Size = New System.Drawing.Size(75, 20)
        Me.TextBox480.TabIndex = 20
        Me.TextBox480.WordWrap = False
        '
        'Label602


        Me.Label602.AutoSize = True
        Me.Label602.Location = New System.Drawing.Point(23, 445)
        Me.Label602.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label602.Name = "Label602"
        Me.Label602.Size = New System.Drawing.Size(28, 17)
        Me.Label602.TabIndex = 19
        Me.Label602.Text = "11."
        '
        'TextBox481


        Me.TextBox481.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox481.Location = New System.Drawing.Point(576, 440)
        Me.TextBox481.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox481.Name = "TextBox481"
        Me.TextBox481.Size = New System.Drawing.Size(75, 20)
        Me.TextBox481.TabIndex = 20
        Me.TextBox481.WordWrap = False
        '
        'TextBox482


        Me.TextBox482.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox482.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox482.Location = New System.Drawing.Point(473, 440)
        Me.TextBox482.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox482.Name = "TextBox482"
        Me.TextBox482.ReadOnly = True
        Me.TextBox482.Size = New System.Drawing.Size(75, 20)
        Me.TextBox482.TabIndex = 20
        Me.TextBox482.WordWrap = False
        '
        'TextBox483


        Me.TextBox483.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox483.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox483.Location = New System.Drawing.Point(902, 440)
        Me.TextBox483.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox483.Name = "TextBox483"
        Me.TextBox483.ReadOnly = True
        Me.TextBox483.Size = New System.Drawing.Size(75, 20)
        Me.TextBox483.TabIndex = 20
        Me.TextBox483.WordWrap = False
        '
        'TextBox484


        Me.TextBox484.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox484.Location = New System.Drawing.Point(56, 410)
        Me.TextBox484.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox484.Name = "TextBox484"
        Me.TextBox484.Size = New System.Drawing.Size(204, 20)
        Me.TextBox484.TabIndex = 20
        Me.TextBox484.WordWrap = False
        '
        'TextBox485


        Me.TextBox485.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox485.Location = New System.Drawing.Point(374, 410)
        Me.TextBox485.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox485.Name = "TextBox485"
        Me.TextBox485.Size = New System.Drawing.Size(75, 20)
        Me.TextBox485.TabIndex = 20
        Me.TextBox485.WordWrap = False
        '
        'TextBox486


        Me.TextBox486.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox486.Location = New System.Drawing.Point(281, 410)
        Me.TextBox486.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox486.Name = "TextBox486"
        Me.TextBox486.Size = New System.Drawing.Size(75, 20)
        Me.TextBox486.TabIndex = 20
        Me.TextBox486.WordWrap = False
        '
        'Label603


        Me.Label603.AutoSize = True
        Me.Label603.Location = New System.Drawing.Point(23, 413)
        Me.Label603.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label603.Name = "Label603"
        Me.Label603.Size = New System.Drawing.Size(28, 17)
        Me.Label603.TabIndex = 19
        Me.Label603.Text = "10."
        '
        'TextBox487


        Me.TextBox487.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox487.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox487.Location = New System.Drawing.Point(473, 410)
        Me.TextBox487.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox487.Name = "TextBox487"
        Me.TextBox487.ReadOnly = True
        Me.TextBox487.Size = New System.Drawing.Size(75, 20)
        Me.TextBox487.TabIndex = 20
        Me.TextBox487.WordWrap = False
        '
        'TextBox488


        Me.TextBox488.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox488.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox488.Location = New System.Drawing.Point(902, 410)
        Me.TextBox488.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox488.Name = "TextBox488"
        Me.TextBox488.ReadOnly = True
        Me.TextBox488.Size = New System.Drawing.Size(75, 20)
        Me.TextBox488.TabIndex = 20
        Me.TextBox488.WordWrap = False
        '
        'TextBox489


        Me.TextBox489.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox489.Location = New System.Drawing.Point(576, 410)
        Me.TextBox489.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox489.Name = "TextBox489"
        Me.TextBox489.Size = New System.Drawing.Size(75, 20)
        Me.TextBox489.TabIndex = 20
        Me.TextBox489.WordWrap = False
        '
        'TextBox490


        Me.TextBox490.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox490.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox490.Location = New System.Drawing.Point(681, 410)
        Me.TextBox490.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox490.Name = "TextBox490"
        Me.TextBox490.ReadOnly = True
        Me.TextBox490.Size = New System.Drawing.Size(75, 20)
        Me.TextBox490.TabIndex = 20
        Me.TextBox490.WordWrap = False
        '
        'TextBox491


        Me.TextBox491.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox491.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox491.Location = New System.Drawing.Point(784, 410)
        Me.TextBox491.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox491.Name = "TextBox491"
        Me.TextBox491.ReadOnly = True
        Me.TextBox491.Size = New System.Drawing.Size(91, 20)
        Me.TextBox491.TabIndex = 20
        Me.TextBox491.WordWrap = False
        '
        'TextBox492


        Me.TextBox492.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox492.Location = New System.Drawing.Point(56, 380)
        Me.TextBox492.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox492.Name = "TextBox492"
        Me.TextBox492.Size = New System.Drawing.Size(204, 20)
        Me.TextBox492.TabIndex = 20
        Me.TextBox492.WordWrap = False
        '
        'TextBox493


        Me.TextBox493.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox493.Location = New System.Drawing.Point(374, 380)
        Me.TextBox493.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox493.Name = "TextBox493"
        Me.TextBox493.Size = New System.Drawing.Size(75, 20)
        Me.TextBox493.TabIndex = 20
        Me.TextBox493.WordWrap = False
        '
        'Label604


        Me.Label604.AutoSize = True
        Me.Label604.Location = New System.Drawing.Point(31, 383)
        Me.Label604.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label604.Name = "Label604"
        Me.Label604.Size = New System.Drawing.Size(20, 17)
        Me.Label604.TabIndex = 19
        Me.Label604.Text = "9."
        '
        'TextBox494


        Me.TextBox494.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox494.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox494.Location = New System.Drawing.Point(902, 380)
        Me.TextBox494.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox494.Name = "TextBox494"
        Me.TextBox494.ReadOnly = True
        Me.TextBox494.Size = New System.Drawing.Size(75, 20)
        Me.TextBox494.TabIndex = 20
        Me.TextBox494.WordWrap = False
        '
        'TextBox495


        Me.TextBox495.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox495.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox495.Location = New System.Drawing.Point(681, 380)
        Me.TextBox495.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox495.Name = "TextBox495"
        Me.TextBox495.ReadOnly = True
        Me.TextBox495.Size = New System.Drawing.Size(75, 20)
        Me.TextBox495.TabIndex = 20
        Me.TextBox495.WordWrap = False
        '
        'TextBox496


        Me.TextBox496.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox496.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox496.Location = New System.Drawing.Point(784, 380)
        Me.TextBox496.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox496.Name = "TextBox496"
        Me.TextBox496.ReadOnly = True
        Me.TextBox496.Size = New System.Drawing.Size(91, 20)
        Me.TextBox496.TabIndex = 20
        Me.TextBox496.WordWrap = False
        '
        'TextBox497


        Me.TextBox497.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox497.Location = New System.Drawing.Point(576, 380)
        Me.TextBox497.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox497.Name = "TextBox497"
        Me.TextBox497.Size = New System.Drawing.Size(75, 20)
        Me.TextBox497.TabIndex = 20
        Me.TextBox497.WordWrap = False
        '
        'TextBox498


        Me.TextBox498.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox498.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox498.Location = New System.Drawing.Point(473, 380)
        Me.TextBox498.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox498.Name = "TextBox498"
        Me.TextBox498.ReadOnly = True
        Me.TextBox498.Size = New System.Drawing.Size(75, 20)
        Me.TextBox498.TabIndex = 20
        Me.TextBox498.WordWrap = False
        '
        'TextBox499


        Me.TextBox499.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox499.Location = New System.Drawing.Point(281, 380)
        Me.TextBox499.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox499.Name = "TextBox499"
        Me.TextBox499.Size = New System.Drawing.Size(75, 20)
        Me.TextBox499.TabIndex = 20
        Me.TextBox499.WordWrap = False
        '
        'TextBox500


        Me.TextBox500.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox500.Location = New System.Drawing.Point(56, 350)
        Me.TextBox500.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox500.Name = "TextBox500"
        Me.TextBox500.Size = New System.Drawing.Size(204, 20)
        Me.TextBox500.TabIndex = 20
        Me.TextBox500.WordWrap = False
        '
        'TextBox501


        Me.TextBox501.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox501.Location = New System.Drawing.Point(374, 350)
        Me.TextBox501.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox501.Name = "TextBox501"
        Me.TextBox501.Size = New System.Drawing.Size(75, 20)
        Me.TextBox501.TabIndex = 20
        Me.TextBox501.WordWrap = False
        '
        'TextBox502


        Me.TextBox502.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox502.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox502.Location = New System.Drawing.Point(902, 350)
        Me.TextBox502.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox502.Name = "TextBox502"
        Me.TextBox502.ReadOnly = True
        Me.TextBox502.Size = New System.Drawing.Size(75, 20)
        Me.TextBox502.TabIndex = 20
        Me.TextBox502.WordWrap = False
        '
        'TextBox503


        Me.TextBox503.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox503.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox503.Location = New System.Drawing.Point(784, 350)
        Me.TextBox503.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox503.Name = "TextBox503"
        Me.TextBox503.ReadOnly = True
        Me.TextBox503.Size = New System.Drawing.Size(91, 20)
        Me.TextBox503.TabIndex = 20
        Me.TextBox503.WordWrap = False
        '
        'TextBox504


        Me.TextBox504.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox504.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox504.Location = New System.Drawing.Point(473, 350)
        Me.TextBox504.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox504.Name = "TextBox504"
        Me.TextBox504.ReadOnly = True
        Me.TextBox504.Size = New System.Drawing.Size(75, 20)
        Me.TextBox504.TabIndex = 20
        Me.TextBox504.WordWrap = False
        '
        'TextBox505


        Me.TextBox505.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox505.Location = New System.Drawing.Point(281, 350)
        Me.TextBox505.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox505.Name = "TextBox505"
        Me.TextBox505.Size = New System.Drawing.Size(75, 20)
        Me.TextBox505.TabIndex = 20
        Me.TextBox505.WordWrap = False
        '
        'TextBox506


        Me.TextBox506.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox506.Location = New System.Drawing.Point(576, 350)
        Me.TextBox506.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox506.Name = "TextBox506"
        Me.TextBox506.Size = New System.Drawing.Size(75, 20)
        Me.TextBox506.TabIndex = 20
        Me.TextBox506.WordWrap = False
        '
        'TextBox507


        Me.TextBox507.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox507.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox507.Location = New System.Drawing.Point(681, 350)
        Me.TextBox507.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox507.Name = "TextBox507"
        Me.TextBox507.ReadOnly = True
        Me.TextBox507.Size = New System.Drawing.Size(75, 20)
        Me.TextBox507.TabIndex = 20
        Me.TextBox507.WordWrap = False
        '
        'Label605


        Me.Label605.AutoSize = True
        Me.Label605.Location = New System.Drawing.Point(31, 353)
        Me.Label605.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label605.Name = "Label605"
        Me.Label605.Size = New System.Drawing.Size(20, 17)
        Me.Label605.TabIndex = 19
        Me.Label605.Text = "8."
        '
        'TextBox508


        Me.TextBox508.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox508.Location = New System.Drawing.Point(56, 320)
        Me.TextBox508.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox508.Name = "TextBox508"
        Me.TextBox508.Size = New System.Drawing.Size(204, 20)
        Me.TextBox508.TabIndex = 20
        Me.TextBox508.WordWrap = False
        '
        'TextBox509


        Me.TextBox509.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox509.Location = New System.Drawing.Point(374, 320)
        Me.TextBox509.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox509.Name = "TextBox509"
        Me.TextBox509.Size = New System.Drawing.Size(75, 20)
        Me.TextBox509.TabIndex = 20
        Me.TextBox509.WordWrap = False
        '
        'TextBox510


        Me.TextBox510.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox510.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox510.Location = New System.Drawing.Point(784, 320)
        Me.TextBox510.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox510.Name = "TextBox510"
        Me.TextBox510.ReadOnly = True
        Me.TextBox510.Size = New System.Drawing.Size(91, 20)
        Me.TextBox510.TabIndex = 20
        Me.TextBox510.WordWrap = False
        '
        'TextBox511


        Me.TextBox511.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox511.Location = New System.Drawing.Point(281, 320)
        Me.TextBox511.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox511.Name = "TextBox511"
        Me.TextBox511.Size = New System.Drawing.Size(75, 20)
        Me.TextBox511.TabIndex = 20
        Me.TextBox511.WordWrap = False
        '
        'TextBox512


        Me.TextBox512.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox512.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox512.Location = New System.Drawing.Point(681, 320)
        Me.TextBox512.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox512.Name = "TextBox512"
        Me.TextBox512.ReadOnly = True
        Me.TextBox512.Size = New System.Drawing.Size(75, 20)
        Me.TextBox512.TabIndex = 20
        Me.TextBox512.WordWrap = False
        '
        'Label606


        Me.Label606.AutoSize = True
        Me.Label606.Location = New System.Drawing.Point(31, 323)
        Me.Label606.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label606.Name = "Label606"
        Me.Label606.Size = New System.Drawing.Size(20, 17)
        Me.Label606.TabIndex = 19
        Me.Label606.Text = "7."
        '
        'TextBox513


        Me.TextBox513.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox513.Location = New System.Drawing.Point(576, 320)
        Me.TextBox513.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox513.Name = "TextBox513"
        Me.TextBox513.Size = New System.Drawing.Size(75, 20)
        Me.TextBox513.TabIndex = 20
        Me.TextBox513.WordWrap = False
        '
        'TextBox514


        Me.TextBox514.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox514.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox514.Location = New System.Drawing.Point(473, 320)
        Me.TextBox514.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox514.Name = "TextBox514"
        Me.TextBox514.ReadOnly = True
        Me.TextBox514.Size = New System.Drawing.Size(75, 20)
        Me.TextBox514.TabIndex = 20
        Me.TextBox514.WordWrap = False
        '
        'TextBox515


        Me.TextBox515.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox515.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox515.Location = New System.Drawing.Point(902, 320)
        Me.TextBox515.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox515.Name = "TextBox515"
        Me.TextBox515.ReadOnly = True
        Me.TextBox515.Size = New System.Drawing.Size(75, 20)
        Me.TextBox515.TabIndex = 20
        Me.TextBox515.WordWrap = False
        '
        'TextBox516


        Me.TextBox516.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox516.Location = New System.Drawing.Point(56, 290)
        Me.TextBox516.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox516.Name = "TextBox516"
        Me.TextBox516.Size = New System.Drawing.Size(204, 20)
        Me.TextBox516.TabIndex = 20
        Me.TextBox516.WordWrap = False
        '
        'TextBox517


        Me.TextBox517.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox517.Location = New System.Drawing.Point(374, 290)
        Me.TextBox517.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox517.Name = "TextBox517"
        Me.TextBox517.Size = New System.Drawing.Size(75, 20)
        Me.TextBox517.TabIndex = 20
        Me.TextBox517.WordWrap = False
        '
        'TextBox518


        Me.TextBox518.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox518.Location = New System.Drawing.Point(281, 290)
        Me.TextBox518.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox518.Name = "TextBox518"
        Me.TextBox518.Size = New System.Drawing.Size(75, 20)
        Me.TextBox518.TabIndex = 20
        Me.TextBox518.WordWrap = False
        '
        'Label607


        Me.Label607.AutoSize = True
        Me.Label607.Location = New System.Drawing.Point(31, 293)
        Me.Label607.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label607.Name = "Label607"
        Me.Label607.Size = New System.Drawing.Size(20, 17)
        Me.Label607.TabIndex = 19
        Me.Label607.Text = "6."
        '
        'TextBox519


        Me.TextBox519.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox519.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox519.Location = New System.Drawing.Point(473, 290)
        Me.TextBox519.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox519.Name = "TextBox519"
        Me.TextBox519.ReadOnly = True
        Me.TextBox519.Size = New System.Drawing.Size(75, 20)
        Me.TextBox519.TabIndex = 20
        Me.TextBox519.WordWrap = False
        '
        'TextBox520


        Me.TextBox520.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox520.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox520.Location = New System.Drawing.Point(902, 290)
        Me.TextBox520.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox520.Name = "TextBox520"
        Me.TextBox520.ReadOnly = True
        Me.TextBox520.Size = New System.Drawing.Size(75, 20)
        Me.TextBox520.TabIndex = 20
        Me.TextBox520.WordWrap = False
        '
        'TextBox521


        Me.TextBox521.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox521.Location = New System.Drawing.Point(576, 290)
        Me.TextBox521.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox521.Name = "TextBox521"
        Me.TextBox521.Size = New System.Drawing.Size(75, 20)
        Me.TextBox521.TabIndex = 20
        Me.TextBox521.WordWrap = False
        '
        'TextBox522


        Me.TextBox522.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox522.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox522.Location = New System.Drawing.Point(681, 290)
        Me.TextBox522.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox522.Name = "TextBox522"
        Me.TextBox522.ReadOnly = True
        Me.TextBox522.Size = New System.Drawing.Size(75, 20)
        Me.TextBox522.TabIndex = 20
        Me.TextBox522.WordWrap = False
        '
        'TextBox523


        Me.TextBox523.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox523.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox523.Location = New System.Drawing.Point(784, 290)
        Me.TextBox523.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox523.Name = "TextBox523"
        Me.TextBox523.ReadOnly = True
        Me.TextBox523.Size = New System.Drawing.Size(91, 20)
        Me.TextBox523.TabIndex = 20
        Me.TextBox523.WordWrap = False
        '
        'TextBox524


        Me.TextBox524.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox524.Location = New System.Drawing.Point(56, 260)
        Me.TextBox524.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox524.Name = "TextBox524"
        Me.TextBox524.Size = New System.Drawing.Size(204, 20)
        Me.TextBox524.TabIndex = 20
        Me.TextBox524.WordWrap = False
        '
        'TextBox525


        Me.TextBox525.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox525.Location = New System.Drawing.Point(374, 260)
        Me.TextBox525.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox525.Name = "TextBox525"
        Me.TextBox525.Size = New System.Drawing.Size(75, 20)
        Me.TextBox525.TabIndex = 20
        Me.TextBox525.WordWrap = False
        '
        'Label608


        Me.Label608.AutoSize = True
        Me.Label608.Location = New System.Drawing.Point(31, 263)
        Me.Label608.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label608.Name = "Label608"
        Me.Label608.Size = New System.Drawing.Size(20, 17)
        Me.Label608.TabIndex = 19
        Me.Label608.Text = "5."
        '
        'TextBox526


        Me.TextBox526.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox526.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox526.Location = New System.Drawing.Point(902, 260)
        Me.TextBox526.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox526.Name = "TextBox526"
        Me.TextBox526.ReadOnly = True
        Me.TextBox526.Size = New System.Drawing.Size(75, 20)
        Me.TextBox526.TabIndex = 20
        Me.TextBox526.WordWrap = False
        '
        'TextBox527


        Me.TextBox527.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox527.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox527.Location = New System.Drawing.Point(681, 260)
        Me.TextBox527.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox527.Name = "TextBox527"
        Me.TextBox527.ReadOnly = True
        Me.TextBox527.Size = New System.Drawing.Size(75, 20)
        Me.TextBox527.TabIndex = 20
        Me.TextBox527.WordWrap = False
        '
        'TextBox528


        Me.TextBox528.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox528.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox528.Location = New System.Drawing.Point(784, 260)
        Me.TextBox528.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox528.Name = "TextBox528"
        Me.TextBox528.ReadOnly = True
        Me.TextBox528.Size = New System.Drawing.Size(91, 20)
        Me.TextBox528.TabIndex = 20
        Me.TextBox528.WordWrap = False
        '
        'TextBox529


        Me.TextBox529.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox529.Location = New System.Drawing.Point(576, 260)
        Me.TextBox529.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox529.Name = "TextBox529"
        Me.TextBox529.Size = New System.Drawing.Size(75, 20)
        Me.TextBox529.TabIndex = 20
        Me.TextBox529.WordWrap = False
        '
        'TextBox530


        Me.TextBox530.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox530.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox530.Location = New System.Drawing.Point(473, 260)
        Me.TextBox530.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox530.Name = "TextBox530"
        Me.TextBox530.ReadOnly = True
        Me.TextBox530.Size = New System.Drawing.Size(75, 20)
        Me.TextBox530.TabIndex = 20
        Me.TextBox530.WordWrap = False
        '
        'TextBox531


        Me.TextBox531.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox531.Location = New System.Drawing.Point(281, 260)
        Me.TextBox531.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox531.Name = "TextBox531"
        Me.TextBox531.Size = New System.Drawing.Size(75, 20)
        Me.TextBox531.TabIndex = 20
        Me.TextBox531.WordWrap = False
        '
        'TextBox532


        Me.TextBox532.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox532.Location = New System.Drawing.Point(56, 230)
        Me.TextBox532.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox532.Name = "TextBox532"
        Me.TextBox532.Size = New System.Drawing.Size(204, 20)
        Me.TextBox532.TabIndex = 20
        Me.TextBox532.WordWrap = False
        '
        'TextBox533


        Me.TextBox533.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox533.Location = New System.Drawing.Point(374, 230)
        Me.TextBox533.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox533.Name = "TextBox533"
        Me.TextBox533.Size = New System.Drawing.Size(75, 20)
        Me.TextBox533.TabIndex = 20
        Me.TextBox533.WordWrap = False
        '
        'TextBox534


        Me.TextBox534.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox534.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox534.Location = New System.Drawing.Point(902, 230)
        Me.TextBox534.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox534.Name = "TextBox534"
        Me.TextBox534.ReadOnly = True
        Me.TextBox534.Size = New System.Drawing.Size(75, 20)
        Me.TextBox534.TabIndex = 20
        Me.TextBox534.WordWrap = False
        '
        'TextBox535


        Me.TextBox535.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox535.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox535.Location = New System.Drawing.Point(784, 230)
        Me.TextBox535.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox535.Name = "TextBox535"
        Me.TextBox535.ReadOnly = True
        Me.TextBox535.Size = New System.Drawing.Size(91, 20)
        Me.TextBox535.TabIndex = 20
        Me.TextBox535.WordWrap = False
        '
        'TextBox536


        Me.TextBox536.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox536.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox536.Location = New System.Drawing.Point(473, 230)
        Me.TextBox536.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox536.Name = "TextBox536"
        Me.TextBox536.ReadOnly = True
        Me.TextBox536.Size = New System.Drawing.Size(75, 20)
        Me.TextBox536.TabIndex = 20
        Me.TextBox536.WordWrap = False
        '
        'TextBox537


        Me.TextBox537.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox537.Location = New System.Drawing.Point(281, 230)
        Me.TextBox537.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox537.Name = "TextBox537"
        Me.TextBox537.Size = New System.Drawing.Size(75, 20)
        Me.TextBox537.TabIndex = 20
        Me.TextBox537.WordWrap = False
        '
        'TextBox538


        Me.TextBox538.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox538.Location = New System.Drawing.Point(576, 230)
        Me.TextBox538.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox538.Name = "TextBox538"
        Me.TextBox538.Size = New System.Drawing.Size(75, 20)
        Me.TextBox538.TabIndex = 20
        Me.TextBox538.WordWrap = False
        '
        'TextBox539


        Me.TextBox539.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox539.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox539.Location = New System.Drawing.Point(681, 230)
        Me.TextBox539.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox539.Name = "TextBox539"
        Me.TextBox539.ReadOnly = True
        Me.TextBox539.Size = New System.Drawing.Size(75, 20)
        Me.TextBox539.TabIndex = 20
        Me.TextBox539.WordWrap = False
        '
        'Label609


        Me.Label609.AutoSize = True
        Me.Label609.Location = New System.Drawing.Point(31, 233)
        Me.Label609.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label609.Name = "Label609"
        Me.Label609.Size = New System.Drawing.Size(20, 17)
        Me.Label609.TabIndex = 19
        Me.Label609.Text = "4."
        '
        'TextBox540


        Me.TextBox540.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox540.Location = New System.Drawing.Point(56, 200)
        Me.TextBox540.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox540.Name = "TextBox540"
        Me.TextBox540.Size = New System.Drawing.Size(204, 20)
        Me.TextBox540.TabIndex = 20
        Me.TextBox540.WordWrap = False
        '
        'TextBox541


        Me.TextBox541.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox541.Location = New System.Drawing.Point(374, 200)
        Me.TextBox541.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox541.Name = "TextBox541"
        Me.TextBox541.Size = New System.Drawing.Size(75, 20)
        Me.TextBox541.TabIndex = 20
        Me.TextBox541.WordWrap = False
        '
        'TextBox542


        Me.TextBox542.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox542.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox542.Location = New System.Drawing.Point(784, 200)
        Me.TextBox542.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox542.Name = "TextBox542"
        Me.TextBox542.ReadOnly = True
        Me.TextBox542.Size = New System.Drawing.Size(91, 20)
        Me.TextBox542.TabIndex = 20
        Me.TextBox542.WordWrap = False
        '
        'TextBox543


        Me.TextBox543.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox543.Location = New System.Drawing.Point(281, 200)
        Me.TextBox543.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox543.Name = "TextBox543"
        Me.TextBox543.Size = New System.Drawing.Size(75, 20)
        Me.TextBox543.TabIndex = 20
        Me.TextBox543.WordWrap = False
        '
        'TextBox544


        Me.TextBox544.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox544.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox544.Location = New System.Drawing.Point(681, 200)
        Me.TextBox544.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox544.Name = "TextBox544"
        Me.TextBox544.ReadOnly = True
        Me.TextBox544.Size = New System.Drawing.Size(75, 20)
        Me.TextBox544.TabIndex = 20
        Me.TextBox544.WordWrap = False
        '
        'Label610


        Me.Label610.AutoSize = True
        Me.Label610.Location = New System.Drawing.Point(31, 203)
        Me.Label610.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label610.Name = "Label610"
        Me.Label610.Size = New System.Drawing.Size(20, 17)
        Me.Label610.TabIndex = 19
        Me.Label610.Text = "3."
        '
        'TextBox545


        Me.TextBox545.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox545.Location = New System.Drawing.Point(576, 200)
        Me.TextBox545.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox545.Name = "TextBox545"
        Me.TextBox545.Size = New System.Drawing.Size(75, 20)
        Me.TextBox545.TabIndex = 20
        Me.TextBox545.WordWrap = False
        '
        'TextBox546


        Me.TextBox546.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox546.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox546.Location = New System.Drawing.Point(473, 200)
        Me.TextBox546.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox546.Name = "TextBox546"
        Me.TextBox546.ReadOnly = True
        Me.TextBox546.Size = New System.Drawing.Size(75, 20)
        Me.TextBox546.TabIndex = 20
        Me.TextBox546.WordWrap = False
        '
        'TextBox547


        Me.TextBox547.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox547.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox547.Location = New System.Drawing.Point(902, 200)
        Me.TextBox547.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox547.Name = "TextBox547"
        Me.TextBox547.ReadOnly = True
        Me.TextBox547.Size = New System.Drawing.Size(75, 20)
        Me.TextBox547.TabIndex = 20
        Me.TextBox547.WordWrap = False
        '
        'TextBox548


        Me.TextBox548.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox548.Location = New System.Drawing.Point(56, 170)
        Me.TextBox548.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox548.Name = "TextBox548"
        Me.TextBox548.Size = New System.Drawing.Size(204, 20)
        Me.TextBox548.TabIndex = 20
        Me.TextBox548.WordWrap = False
        '
        'TextBox549


        Me.TextBox549.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox549.Location = New System.Drawing.Point(374, 170)
        Me.TextBox549.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox549.Name = "TextBox549"
        Me.TextBox549.Size = New System.Drawing.Size(75, 20)
        Me.TextBox549.TabIndex = 20
        Me.TextBox549.WordWrap = False
        '
        'TextBox550


        Me.TextBox550.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox550.Location = New System.Drawing.Point(281, 170)
        Me.TextBox550.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox550.Name = "TextBox550"
        Me.TextBox550.Size = New System.Drawing.Size(75, 20)
        Me.TextBox550.TabIndex = 20
        Me.TextBox550.WordWrap = False
        '
        'Label611


        Me.Label611.AutoSize = True
        Me.Label611.Location = New System.Drawing.Point(31, 170)
        Me.Label611.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label611.Name = "Label611"
        Me.Label611.Size = New System.Drawing.Size(20, 17)
        Me.Label611.TabIndex = 19
        Me.Label611.Text = "2."
        '
        'TextBox551


        Me.TextBox551.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox551.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox551.Location = New System.Drawing.Point(473, 170)
        Me.TextBox551.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox551.Name = "TextBox551"
        Me.TextBox551.ReadOnly = True
        Me.TextBox551.Size = New System.Drawing.Size(75, 20)
        Me.TextBox551.TabIndex = 20
        Me.TextBox551.WordWrap = False
        '
        'TextBox552


        Me.TextBox552.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox552.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox552.Location = New System.Drawing.Point(902, 170)
        Me.TextBox552.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox552.Name = "TextBox552"
        Me.TextBox552.ReadOnly = True
        Me.TextBox552.Size = New System.Drawing.Size(75, 20)
        Me.TextBox552.TabIndex = 20
        Me.TextBox552.WordWrap = False
        '
        'TextBox553


        Me.TextBox553.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox553.Location = New System.Drawing.Point(576, 170)
        Me.TextBox553.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox553.Name = "TextBox553"
        Me.TextBox553.Size = New System.Drawing.Size(75, 20)
        Me.TextBox553.TabIndex = 20
        Me.TextBox553.WordWrap = False
        '
        'TextBox554


        Me.TextBox554.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox554.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox554.Location = New System.Drawing.Point(681, 170)
        Me.TextBox554.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox554.Name = "TextBox554"
        Me.TextBox554.ReadOnly = True
        Me.TextBox554.Size = New System.Drawing.Size(75, 20)
        Me.TextBox554.TabIndex = 20
        Me.TextBox554.WordWrap = False
        '
        'TextBox555


        Me.TextBox555.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox555.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox555.Location = New System.Drawing.Point(784, 170)
        Me.TextBox555.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox555.Name = "TextBox555"
        Me.TextBox555.ReadOnly = True
        Me.TextBox555.Size = New System.Drawing.Size(91, 20)
        Me.TextBox555.TabIndex = 20
        Me.TextBox555.WordWrap = False
        '
        'Label612


        Me.Label612.AutoSize = True
        Me.Label612.Location = New System.Drawing.Point(797, 119)
        Me.Label612.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label612.Name = "Label612"
        Me.Label612.Size = New System.Drawing.Size(60, 17)
        Me.Label612.TabIndex = 19
        Me.Label612.Text = "vertė, Lt"
        '
        'Label613


        Me.Label613.AutoSize = True
        Me.Label613.Location = New System.Drawing.Point(778, 66)
        Me.Label613.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label613.Name = "Label613"
        Me.Label613.Size = New System.Drawing.Size(94, 17)
        Me.Label613.TabIndex = 19
        Me.Label613.Text = "Apskaičiuotoji"
        '
        'Label614


        Me.Label614.AutoSize = True
        Me.Label614.Location = New System.Drawing.Point(666, 83)
        Me.Label614.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label614.Name = "Label614"
        Me.Label614.Size = New System.Drawing.Size(90, 17)
        Me.Label614.TabIndex = 19
        Me.Label614.Text = "Medynų tūrio"
        '
        'Label615


        Me.Label615.AutoSize = True
        Me.Label615.Location = New System.Drawing.Point(31, 140)
        Me.Label615.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label615.Name = "Label615"
        Me.Label615.Size = New System.Drawing.Size(20, 17)
        Me.Label615.TabIndex = 19
        Me.Label615.Text = "1."
        '
        'TextBox556


        Me.TextBox556.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox556.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox556.Location = New System.Drawing.Point(902, 140)
        Me.TextBox556.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox556.Name = "TextBox556"
        Me.TextBox556.ReadOnly = True
        Me.TextBox556.Size = New System.Drawing.Size(75, 20)
        Me.TextBox556.TabIndex = 20
        Me.TextBox556.WordWrap = False
        '
        'Label616


        Me.Label616.AutoSize = True
        Me.Label616.Location = New System.Drawing.Point(891, 102)
        Me.Label616.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label616.Name = "Label616"
        Me.Label616.Size = New System.Drawing.Size(86, 17)


    End Sub

End Class
