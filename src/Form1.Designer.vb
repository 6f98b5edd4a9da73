<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.TBox = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RBox = New System.Windows.Forms.TextBox()
        Me.MbAddr = New System.Windows.Forms.ComboBox()
        Me.rh55 = New System.Windows.Forms.TextBox()
        Me.t55 = New System.Windows.Forms.TextBox()
        Me.rhaa = New System.Windows.Forms.TextBox()
        Me.taa = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.T1 = New System.Windows.Forms.TextBox()
        Me.R1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.R2 = New System.Windows.Forms.TextBox()
        Me.T2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.R3 = New System.Windows.Forms.TextBox()
        Me.T3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.R4 = New System.Windows.Forms.TextBox()
        Me.T4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.R5 = New System.Windows.Forms.TextBox()
        Me.T5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.R10 = New System.Windows.Forms.TextBox()
        Me.T10 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.R9 = New System.Windows.Forms.TextBox()
        Me.T9 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.R8 = New System.Windows.Forms.TextBox()
        Me.T8 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.R7 = New System.Windows.Forms.TextBox()
        Me.T7 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.R6 = New System.Windows.Forms.TextBox()
        Me.T6 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.R20 = New System.Windows.Forms.TextBox()
        Me.t20 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.R19 = New System.Windows.Forms.TextBox()
        Me.t19 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.R18 = New System.Windows.Forms.TextBox()
        Me.t18 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.R17 = New System.Windows.Forms.TextBox()
        Me.t17 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.R16 = New System.Windows.Forms.TextBox()
        Me.t16 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.R15 = New System.Windows.Forms.TextBox()
        Me.t15 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.R14 = New System.Windows.Forms.TextBox()
        Me.t14 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.R13 = New System.Windows.Forms.TextBox()
        Me.t13 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.R12 = New System.Windows.Forms.TextBox()
        Me.t12 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.R11 = New System.Windows.Forms.TextBox()
        Me.t11 = New System.Windows.Forms.TextBox()
        Me.ScanNo = New System.Windows.Forms.TextBox()
        Me.rvbox = New System.Windows.Forms.TextBox()
        Me.fwbox = New System.Windows.Forms.TextBox()
        Me.COMN = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.NewRcpt = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BaudRate = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TBox
        '
        Me.TBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBox.Location = New System.Drawing.Point(96, 98)
        Me.TBox.Name = "TBox"
        Me.TBox.Size = New System.Drawing.Size(155, 38)
        Me.TBox.TabIndex = 0
        Me.TBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Timer1
        '
        '
        'RBox
        '
        Me.RBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBox.Location = New System.Drawing.Point(96, 142)
        Me.RBox.Name = "RBox"
        Me.RBox.Size = New System.Drawing.Size(155, 38)
        Me.RBox.TabIndex = 1
        Me.RBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MbAddr
        '
        Me.MbAddr.FormattingEnabled = True
        Me.MbAddr.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "55"})
        Me.MbAddr.Location = New System.Drawing.Point(306, 71)
        Me.MbAddr.Name = "MbAddr"
        Me.MbAddr.Size = New System.Drawing.Size(157, 21)
        Me.MbAddr.TabIndex = 2
        '
        'rh55
        '
        Me.rh55.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rh55.Location = New System.Drawing.Point(97, 289)
        Me.rh55.Name = "rh55"
        Me.rh55.Size = New System.Drawing.Size(155, 38)
        Me.rh55.TabIndex = 4
        Me.rh55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't55
        '
        Me.t55.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t55.Location = New System.Drawing.Point(97, 245)
        Me.t55.Name = "t55"
        Me.t55.Size = New System.Drawing.Size(155, 38)
        Me.t55.TabIndex = 3
        Me.t55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rhaa
        '
        Me.rhaa.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rhaa.Location = New System.Drawing.Point(99, 400)
        Me.rhaa.Name = "rhaa"
        Me.rhaa.Size = New System.Drawing.Size(155, 38)
        Me.rhaa.TabIndex = 6
        Me.rhaa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'taa
        '
        Me.taa.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taa.Location = New System.Drawing.Point(99, 356)
        Me.taa.Name = "taa"
        Me.taa.Size = New System.Drawing.Size(155, 38)
        Me.taa.TabIndex = 5
        Me.taa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(96, 48)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(203, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Abilita Interrogazione (Indirizzo Libero)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(99, 216)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(165, 17)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Abilita Interrogazione (ind. 55)"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(99, 333)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(171, 17)
        Me.CheckBox3.TabIndex = 9
        Me.CheckBox3.Text = "Abilita Interrogazione (ind. 110)"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(117, 455)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 40)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'T1
        '
        Me.T1.Location = New System.Drawing.Point(532, 160)
        Me.T1.Name = "T1"
        Me.T1.Size = New System.Drawing.Size(57, 20)
        Me.T1.TabIndex = 11
        '
        'R1
        '
        Me.R1.Location = New System.Drawing.Point(595, 160)
        Me.R1.Name = "R1"
        Me.R1.Size = New System.Drawing.Size(57, 20)
        Me.R1.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(513, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(513, 189)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "2"
        '
        'R2
        '
        Me.R2.Location = New System.Drawing.Point(595, 186)
        Me.R2.Name = "R2"
        Me.R2.Size = New System.Drawing.Size(57, 20)
        Me.R2.TabIndex = 15
        '
        'T2
        '
        Me.T2.Location = New System.Drawing.Point(532, 186)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(57, 20)
        Me.T2.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(513, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "3"
        '
        'R3
        '
        Me.R3.Location = New System.Drawing.Point(595, 212)
        Me.R3.Name = "R3"
        Me.R3.Size = New System.Drawing.Size(57, 20)
        Me.R3.TabIndex = 18
        '
        'T3
        '
        Me.T3.Location = New System.Drawing.Point(532, 212)
        Me.T3.Name = "T3"
        Me.T3.Size = New System.Drawing.Size(57, 20)
        Me.T3.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(513, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "4"
        '
        'R4
        '
        Me.R4.Location = New System.Drawing.Point(595, 238)
        Me.R4.Name = "R4"
        Me.R4.Size = New System.Drawing.Size(57, 20)
        Me.R4.TabIndex = 21
        '
        'T4
        '
        Me.T4.Location = New System.Drawing.Point(532, 238)
        Me.T4.Name = "T4"
        Me.T4.Size = New System.Drawing.Size(57, 20)
        Me.T4.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(513, 267)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "5"
        '
        'R5
        '
        Me.R5.Location = New System.Drawing.Point(595, 264)
        Me.R5.Name = "R5"
        Me.R5.Size = New System.Drawing.Size(57, 20)
        Me.R5.TabIndex = 24
        '
        'T5
        '
        Me.T5.Location = New System.Drawing.Point(532, 264)
        Me.T5.Name = "T5"
        Me.T5.Size = New System.Drawing.Size(57, 20)
        Me.T5.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(513, 397)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "10"
        '
        'R10
        '
        Me.R10.Location = New System.Drawing.Point(595, 394)
        Me.R10.Name = "R10"
        Me.R10.Size = New System.Drawing.Size(57, 20)
        Me.R10.TabIndex = 39
        '
        'T10
        '
        Me.T10.Location = New System.Drawing.Point(532, 394)
        Me.T10.Name = "T10"
        Me.T10.Size = New System.Drawing.Size(57, 20)
        Me.T10.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(513, 371)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "9"
        '
        'R9
        '
        Me.R9.Location = New System.Drawing.Point(595, 368)
        Me.R9.Name = "R9"
        Me.R9.Size = New System.Drawing.Size(57, 20)
        Me.R9.TabIndex = 36
        '
        'T9
        '
        Me.T9.Location = New System.Drawing.Point(532, 368)
        Me.T9.Name = "T9"
        Me.T9.Size = New System.Drawing.Size(57, 20)
        Me.T9.TabIndex = 35
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(513, 345)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "8"
        '
        'R8
        '
        Me.R8.Location = New System.Drawing.Point(595, 342)
        Me.R8.Name = "R8"
        Me.R8.Size = New System.Drawing.Size(57, 20)
        Me.R8.TabIndex = 33
        '
        'T8
        '
        Me.T8.Location = New System.Drawing.Point(532, 342)
        Me.T8.Name = "T8"
        Me.T8.Size = New System.Drawing.Size(57, 20)
        Me.T8.TabIndex = 32
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(513, 319)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "7"
        '
        'R7
        '
        Me.R7.Location = New System.Drawing.Point(595, 316)
        Me.R7.Name = "R7"
        Me.R7.Size = New System.Drawing.Size(57, 20)
        Me.R7.TabIndex = 30
        '
        'T7
        '
        Me.T7.Location = New System.Drawing.Point(532, 316)
        Me.T7.Name = "T7"
        Me.T7.Size = New System.Drawing.Size(57, 20)
        Me.T7.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(513, 293)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "6"
        '
        'R6
        '
        Me.R6.Location = New System.Drawing.Point(595, 290)
        Me.R6.Name = "R6"
        Me.R6.Size = New System.Drawing.Size(57, 20)
        Me.R6.TabIndex = 27
        '
        'T6
        '
        Me.T6.Location = New System.Drawing.Point(532, 290)
        Me.T6.Name = "T6"
        Me.T6.Size = New System.Drawing.Size(57, 20)
        Me.T6.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(673, 397)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 13)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "20"
        '
        'R20
        '
        Me.R20.Location = New System.Drawing.Point(755, 394)
        Me.R20.Name = "R20"
        Me.R20.Size = New System.Drawing.Size(57, 20)
        Me.R20.TabIndex = 69
        '
        't20
        '
        Me.t20.Location = New System.Drawing.Point(692, 394)
        Me.t20.Name = "t20"
        Me.t20.Size = New System.Drawing.Size(57, 20)
        Me.t20.TabIndex = 68
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(673, 371)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 13)
        Me.Label12.TabIndex = 67
        Me.Label12.Text = "19"
        '
        'R19
        '
        Me.R19.Location = New System.Drawing.Point(755, 368)
        Me.R19.Name = "R19"
        Me.R19.Size = New System.Drawing.Size(57, 20)
        Me.R19.TabIndex = 66
        '
        't19
        '
        Me.t19.Location = New System.Drawing.Point(692, 368)
        Me.t19.Name = "t19"
        Me.t19.Size = New System.Drawing.Size(57, 20)
        Me.t19.TabIndex = 65
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(673, 345)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 13)
        Me.Label13.TabIndex = 64
        Me.Label13.Text = "18"
        '
        'R18
        '
        Me.R18.Location = New System.Drawing.Point(755, 342)
        Me.R18.Name = "R18"
        Me.R18.Size = New System.Drawing.Size(57, 20)
        Me.R18.TabIndex = 63
        '
        't18
        '
        Me.t18.Location = New System.Drawing.Point(692, 342)
        Me.t18.Name = "t18"
        Me.t18.Size = New System.Drawing.Size(57, 20)
        Me.t18.TabIndex = 62
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(673, 319)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 13)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "17"
        '
        'R17
        '
        Me.R17.Location = New System.Drawing.Point(755, 316)
        Me.R17.Name = "R17"
        Me.R17.Size = New System.Drawing.Size(57, 20)
        Me.R17.TabIndex = 60
        '
        't17
        '
        Me.t17.Location = New System.Drawing.Point(692, 316)
        Me.t17.Name = "t17"
        Me.t17.Size = New System.Drawing.Size(57, 20)
        Me.t17.TabIndex = 59
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(673, 293)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "16"
        '
        'R16
        '
        Me.R16.Location = New System.Drawing.Point(755, 290)
        Me.R16.Name = "R16"
        Me.R16.Size = New System.Drawing.Size(57, 20)
        Me.R16.TabIndex = 57
        '
        't16
        '
        Me.t16.Location = New System.Drawing.Point(692, 290)
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(57, 20)
        Me.t16.TabIndex = 56
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(673, 267)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 13)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "15"
        '
        'R15
        '
        Me.R15.Location = New System.Drawing.Point(755, 264)
        Me.R15.Name = "R15"
        Me.R15.Size = New System.Drawing.Size(57, 20)
        Me.R15.TabIndex = 54
        '
        't15
        '
        Me.t15.Location = New System.Drawing.Point(692, 264)
        Me.t15.Name = "t15"
        Me.t15.Size = New System.Drawing.Size(57, 20)
        Me.t15.TabIndex = 53
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(673, 241)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(19, 13)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "14"
        '
        'R14
        '
        Me.R14.Location = New System.Drawing.Point(755, 238)
        Me.R14.Name = "R14"
        Me.R14.Size = New System.Drawing.Size(57, 20)
        Me.R14.TabIndex = 51
        '
        't14
        '
        Me.t14.Location = New System.Drawing.Point(692, 238)
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(57, 20)
        Me.t14.TabIndex = 50
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(673, 215)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 13)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "13"
        '
        'R13
        '
        Me.R13.Location = New System.Drawing.Point(755, 212)
        Me.R13.Name = "R13"
        Me.R13.Size = New System.Drawing.Size(57, 20)
        Me.R13.TabIndex = 48
        '
        't13
        '
        Me.t13.Location = New System.Drawing.Point(692, 212)
        Me.t13.Name = "t13"
        Me.t13.Size = New System.Drawing.Size(57, 20)
        Me.t13.TabIndex = 47
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(673, 189)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 13)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "12"
        '
        'R12
        '
        Me.R12.Location = New System.Drawing.Point(755, 186)
        Me.R12.Name = "R12"
        Me.R12.Size = New System.Drawing.Size(57, 20)
        Me.R12.TabIndex = 45
        '
        't12
        '
        Me.t12.Location = New System.Drawing.Point(692, 186)
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(57, 20)
        Me.t12.TabIndex = 44
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(673, 163)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "11"
        '
        'R11
        '
        Me.R11.Location = New System.Drawing.Point(755, 160)
        Me.R11.Name = "R11"
        Me.R11.Size = New System.Drawing.Size(57, 20)
        Me.R11.TabIndex = 42
        '
        't11
        '
        Me.t11.Location = New System.Drawing.Point(692, 160)
        Me.t11.Name = "t11"
        Me.t11.Size = New System.Drawing.Size(57, 20)
        Me.t11.TabIndex = 41
        '
        'ScanNo
        '
        Me.ScanNo.Location = New System.Drawing.Point(755, 94)
        Me.ScanNo.Name = "ScanNo"
        Me.ScanNo.Size = New System.Drawing.Size(57, 20)
        Me.ScanNo.TabIndex = 71
        '
        'rvbox
        '
        Me.rvbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rvbox.Location = New System.Drawing.Point(306, 142)
        Me.rvbox.Name = "rvbox"
        Me.rvbox.Size = New System.Drawing.Size(155, 38)
        Me.rvbox.TabIndex = 73
        Me.rvbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fwbox
        '
        Me.fwbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fwbox.Location = New System.Drawing.Point(306, 98)
        Me.fwbox.Name = "fwbox"
        Me.fwbox.Size = New System.Drawing.Size(155, 38)
        Me.fwbox.TabIndex = 72
        Me.fwbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'COMN
        '
        Me.COMN.Location = New System.Drawing.Point(52, 14)
        Me.COMN.Name = "COMN"
        Me.COMN.Size = New System.Drawing.Size(43, 20)
        Me.COMN.TabIndex = 74
        Me.COMN.Text = "4"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(260, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 21)
        Me.Button2.TabIndex = 75
        Me.Button2.Text = "Apri Porta Seriale"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'NewRcpt
        '
        Me.NewRcpt.Location = New System.Drawing.Point(306, 190)
        Me.NewRcpt.Name = "NewRcpt"
        Me.NewRcpt.Size = New System.Drawing.Size(47, 20)
        Me.NewRcpt.TabIndex = 76
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(359, 187)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(102, 25)
        Me.Button3.TabIndex = 77
        Me.Button3.Text = "Assegna Indirizzo"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 13)
        Me.Label21.TabIndex = 78
        Me.Label21.Text = "COM:"
        '
        'BaudRate
        '
        Me.BaudRate.FormattingEnabled = True
        Me.BaudRate.Items.AddRange(New Object() {"19200 (default)", "9600 (RRI)"})
        Me.BaudRate.Location = New System.Drawing.Point(101, 13)
        Me.BaudRate.Name = "BaudRate"
        Me.BaudRate.Size = New System.Drawing.Size(153, 21)
        Me.BaudRate.TabIndex = 79
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(98, 74)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(173, 13)
        Me.Label22.TabIndex = 80
        Me.Label22.Text = "Indirizzo del sensore (0=broadcast):"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(64, 107)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 25)
        Me.Label23.TabIndex = 81
        Me.Label23.Text = "T"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(46, 151)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(44, 25)
        Me.Label24.TabIndex = 82
        Me.Label24.Text = "RH"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(47, 298)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(44, 25)
        Me.Label25.TabIndex = 84
        Me.Label25.Text = "RH"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(65, 254)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(26, 25)
        Me.Label26.TabIndex = 83
        Me.Label26.Text = "T"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(49, 409)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(44, 25)
        Me.Label27.TabIndex = 86
        Me.Label27.Text = "RH"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(67, 365)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(26, 25)
        Me.Label28.TabIndex = 85
        Me.Label28.Text = "T"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(529, 97)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(221, 13)
        Me.Label29.TabIndex = 87
        Me.Label29.Text = "Abilita Interrogazione da ind. 1 a ind. "
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(563, 132)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(26, 25)
        Me.Label30.TabIndex = 88
        Me.Label30.Text = "T"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(723, 132)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(26, 25)
        Me.Label31.TabIndex = 89
        Me.Label31.Text = "T"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(608, 132)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 25)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "RH"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(768, 132)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 25)
        Me.Label33.TabIndex = 91
        Me.Label33.Text = "RH"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(259, 158)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 16)
        Me.Label34.TabIndex = 92
        Me.Label34.Text = "Addr"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(259, 114)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 16)
        Me.Label35.TabIndex = 93
        Me.Label35.Text = "V.Fw."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 503)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.BaudRate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.NewRcpt)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.COMN)
        Me.Controls.Add(Me.rvbox)
        Me.Controls.Add(Me.fwbox)
        Me.Controls.Add(Me.ScanNo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.R20)
        Me.Controls.Add(Me.t20)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.R19)
        Me.Controls.Add(Me.t19)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.R18)
        Me.Controls.Add(Me.t18)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.R17)
        Me.Controls.Add(Me.t17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.R16)
        Me.Controls.Add(Me.t16)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.R15)
        Me.Controls.Add(Me.t15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.R14)
        Me.Controls.Add(Me.t14)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.R13)
        Me.Controls.Add(Me.t13)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.R12)
        Me.Controls.Add(Me.t12)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.R11)
        Me.Controls.Add(Me.t11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.R10)
        Me.Controls.Add(Me.T10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.R9)
        Me.Controls.Add(Me.T9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.R8)
        Me.Controls.Add(Me.T8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.R7)
        Me.Controls.Add(Me.T7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.R6)
        Me.Controls.Add(Me.T6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.R5)
        Me.Controls.Add(Me.T5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.R4)
        Me.Controls.Add(Me.T4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.R3)
        Me.Controls.Add(Me.T3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.R2)
        Me.Controls.Add(Me.T2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.R1)
        Me.Controls.Add(Me.T1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.rhaa)
        Me.Controls.Add(Me.taa)
        Me.Controls.Add(Me.rh55)
        Me.Controls.Add(Me.t55)
        Me.Controls.Add(Me.MbAddr)
        Me.Controls.Add(Me.RBox)
        Me.Controls.Add(Me.TBox)
        Me.Name = "Form1"
        Me.Text = "Test Sensori Modbus"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TBox As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RBox As System.Windows.Forms.TextBox
    Friend WithEvents MbAddr As System.Windows.Forms.ComboBox
    Friend WithEvents rh55 As System.Windows.Forms.TextBox
    Friend WithEvents t55 As System.Windows.Forms.TextBox
    Friend WithEvents rhaa As System.Windows.Forms.TextBox
    Friend WithEvents taa As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents T1 As System.Windows.Forms.TextBox
    Friend WithEvents R1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents R2 As System.Windows.Forms.TextBox
    Friend WithEvents T2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents R3 As System.Windows.Forms.TextBox
    Friend WithEvents T3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents R4 As System.Windows.Forms.TextBox
    Friend WithEvents T4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents R5 As System.Windows.Forms.TextBox
    Friend WithEvents T5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents R10 As System.Windows.Forms.TextBox
    Friend WithEvents T10 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents R9 As System.Windows.Forms.TextBox
    Friend WithEvents T9 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents R8 As System.Windows.Forms.TextBox
    Friend WithEvents T8 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents R7 As System.Windows.Forms.TextBox
    Friend WithEvents T7 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents R6 As System.Windows.Forms.TextBox
    Friend WithEvents T6 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents R20 As System.Windows.Forms.TextBox
    Friend WithEvents t20 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents R19 As System.Windows.Forms.TextBox
    Friend WithEvents t19 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents R18 As System.Windows.Forms.TextBox
    Friend WithEvents t18 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents R17 As System.Windows.Forms.TextBox
    Friend WithEvents t17 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents R16 As System.Windows.Forms.TextBox
    Friend WithEvents t16 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents R15 As System.Windows.Forms.TextBox
    Friend WithEvents t15 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents R14 As System.Windows.Forms.TextBox
    Friend WithEvents t14 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents R13 As System.Windows.Forms.TextBox
    Friend WithEvents t13 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents R12 As System.Windows.Forms.TextBox
    Friend WithEvents t12 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents R11 As System.Windows.Forms.TextBox
    Friend WithEvents t11 As System.Windows.Forms.TextBox
    Friend WithEvents ScanNo As System.Windows.Forms.TextBox
    Friend WithEvents rvbox As System.Windows.Forms.TextBox
    Friend WithEvents fwbox As System.Windows.Forms.TextBox
    Friend WithEvents COMN As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents NewRcpt As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label

End Class
