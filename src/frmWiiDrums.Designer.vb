<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWiiDrums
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWiiDrums))
        Me.pnlHiHat = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnOpenHat = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbMinX = New System.Windows.Forms.TrackBar
        Me.btnClosedHat = New System.Windows.Forms.Button
        Me.lblMinXThresh = New System.Windows.Forms.Label
        Me.cmbOutput = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblMinYThresh = New System.Windows.Forms.Label
        Me.btnKick = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbMinY = New System.Windows.Forms.TrackBar
        Me.lblMaxZThresh = New System.Windows.Forms.Label
        Me.btnSnare = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbMaxZ = New System.Windows.Forms.TrackBar
        Me.pnlSnare = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnCrash = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnOther = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnLoop1 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnLoop2 = New System.Windows.Forms.Button
        Me.cmbPreset = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnSavePreset = New System.Windows.Forms.Button
        Me.pnlHiHat.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMinX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMinY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMaxZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSnare.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlHiHat
        '
        Me.pnlHiHat.BackColor = System.Drawing.Color.White
        Me.pnlHiHat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHiHat.Controls.Add(Me.Label4)
        Me.pnlHiHat.Controls.Add(Me.Label3)
        Me.pnlHiHat.Controls.Add(Me.btnOpenHat)
        Me.pnlHiHat.Controls.Add(Me.PictureBox1)
        Me.pnlHiHat.Controls.Add(Me.Label2)
        Me.pnlHiHat.Controls.Add(Me.Label12)
        Me.pnlHiHat.Controls.Add(Me.tbMinX)
        Me.pnlHiHat.Controls.Add(Me.btnClosedHat)
        Me.pnlHiHat.Controls.Add(Me.lblMinXThresh)
        Me.pnlHiHat.Location = New System.Drawing.Point(6, 63)
        Me.pnlHiHat.Name = "pnlHiHat"
        Me.pnlHiHat.Size = New System.Drawing.Size(478, 102)
        Me.pnlHiHat.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(314, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(154, 56)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Hold A to open your hihat.  You could also load a ride cymbal to the left, and a ride bell here."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(308, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Open Hihat:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOpenHat
        '
        Me.btnOpenHat.BackColor = System.Drawing.Color.Gainsboro
        Me.btnOpenHat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpenHat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenHat.Location = New System.Drawing.Point(384, 7)
        Me.btnOpenHat.Name = "btnOpenHat"
        Me.btnOpenHat.Size = New System.Drawing.Size(84, 23)
        Me.btnOpenHat.TabIndex = 35
        Me.btnOpenHat.Text = "Browse"
        Me.btnOpenHat.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.MellaVio.My.Resources.Resources.HitHiHat
        Me.PictureBox1.Location = New System.Drawing.Point(195, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(109, 102)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Closed Hihat:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Threshold:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMinX
        '
        Me.tbMinX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbMinX.LargeChange = 1
        Me.tbMinX.Location = New System.Drawing.Point(8, 53)
        Me.tbMinX.Maximum = 0
        Me.tbMinX.Minimum = -50
        Me.tbMinX.Name = "tbMinX"
        Me.tbMinX.Size = New System.Drawing.Size(186, 42)
        Me.tbMinX.TabIndex = 2
        Me.tbMinX.TickFrequency = 5
        Me.tbMinX.Value = -50
        '
        'btnClosedHat
        '
        Me.btnClosedHat.BackColor = System.Drawing.Color.Gainsboro
        Me.btnClosedHat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClosedHat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClosedHat.Location = New System.Drawing.Point(84, 7)
        Me.btnClosedHat.Name = "btnClosedHat"
        Me.btnClosedHat.Size = New System.Drawing.Size(105, 23)
        Me.btnClosedHat.TabIndex = 18
        Me.btnClosedHat.Text = "Browse"
        Me.btnClosedHat.UseVisualStyleBackColor = False
        '
        'lblMinXThresh
        '
        Me.lblMinXThresh.BackColor = System.Drawing.Color.Transparent
        Me.lblMinXThresh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinXThresh.Location = New System.Drawing.Point(84, 31)
        Me.lblMinXThresh.Name = "lblMinXThresh"
        Me.lblMinXThresh.Size = New System.Drawing.Size(105, 22)
        Me.lblMinXThresh.TabIndex = 32
        Me.lblMinXThresh.Text = "0.000"
        Me.lblMinXThresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOutput
        '
        Me.cmbOutput.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbOutput.FormattingEnabled = True
        Me.cmbOutput.Location = New System.Drawing.Point(360, 36)
        Me.cmbOutput.Name = "cmbOutput"
        Me.cmbOutput.Size = New System.Drawing.Size(124, 21)
        Me.cmbOutput.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(318, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Output:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinYThresh
        '
        Me.lblMinYThresh.BackColor = System.Drawing.Color.Transparent
        Me.lblMinYThresh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinYThresh.Location = New System.Drawing.Point(84, 31)
        Me.lblMinYThresh.Name = "lblMinYThresh"
        Me.lblMinYThresh.Size = New System.Drawing.Size(105, 22)
        Me.lblMinYThresh.TabIndex = 40
        Me.lblMinYThresh.Text = "0.000"
        Me.lblMinYThresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKick
        '
        Me.btnKick.BackColor = System.Drawing.Color.Gainsboro
        Me.btnKick.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKick.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKick.Location = New System.Drawing.Point(84, 7)
        Me.btnKick.Name = "btnKick"
        Me.btnKick.Size = New System.Drawing.Size(105, 23)
        Me.btnKick.TabIndex = 38
        Me.btnKick.Text = "Browse"
        Me.btnKick.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 13)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "Threshold:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMinY
        '
        Me.tbMinY.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbMinY.LargeChange = 1
        Me.tbMinY.Location = New System.Drawing.Point(8, 53)
        Me.tbMinY.Maximum = 0
        Me.tbMinY.Minimum = -50
        Me.tbMinY.Name = "tbMinY"
        Me.tbMinY.Size = New System.Drawing.Size(186, 42)
        Me.tbMinY.TabIndex = 35
        Me.tbMinY.TickFrequency = 5
        Me.tbMinY.Value = -50
        '
        'lblMaxZThresh
        '
        Me.lblMaxZThresh.BackColor = System.Drawing.Color.Transparent
        Me.lblMaxZThresh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxZThresh.Location = New System.Drawing.Point(84, 34)
        Me.lblMaxZThresh.Name = "lblMaxZThresh"
        Me.lblMaxZThresh.Size = New System.Drawing.Size(105, 22)
        Me.lblMaxZThresh.TabIndex = 49
        Me.lblMaxZThresh.Text = "0.000"
        Me.lblMaxZThresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSnare
        '
        Me.btnSnare.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSnare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSnare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSnare.Location = New System.Drawing.Point(84, 7)
        Me.btnSnare.Name = "btnSnare"
        Me.btnSnare.Size = New System.Drawing.Size(105, 23)
        Me.btnSnare.TabIndex = 47
        Me.btnSnare.Text = "Browse"
        Me.btnSnare.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 37)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "Threshold:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMaxZ
        '
        Me.tbMaxZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbMaxZ.LargeChange = 1
        Me.tbMaxZ.Location = New System.Drawing.Point(8, 53)
        Me.tbMaxZ.Maximum = 50
        Me.tbMaxZ.Name = "tbMaxZ"
        Me.tbMaxZ.Size = New System.Drawing.Size(186, 42)
        Me.tbMaxZ.TabIndex = 42
        Me.tbMaxZ.TickFrequency = 5
        Me.tbMaxZ.Value = 50
        '
        'pnlSnare
        '
        Me.pnlSnare.BackColor = System.Drawing.Color.White
        Me.pnlSnare.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSnare.Controls.Add(Me.Label1)
        Me.pnlSnare.Controls.Add(Me.Label7)
        Me.pnlSnare.Controls.Add(Me.btnCrash)
        Me.pnlSnare.Controls.Add(Me.Label5)
        Me.pnlSnare.Controls.Add(Me.PictureBox2)
        Me.pnlSnare.Controls.Add(Me.Label22)
        Me.pnlSnare.Controls.Add(Me.tbMaxZ)
        Me.pnlSnare.Controls.Add(Me.btnSnare)
        Me.pnlSnare.Controls.Add(Me.lblMaxZThresh)
        Me.pnlSnare.Location = New System.Drawing.Point(6, 171)
        Me.pnlSnare.Name = "pnlSnare"
        Me.pnlSnare.Size = New System.Drawing.Size(478, 102)
        Me.pnlSnare.TabIndex = 50
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(314, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 55)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Hold B to hit your crash.  You could also load a tom here."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(308, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Crash:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCrash
        '
        Me.btnCrash.BackColor = System.Drawing.Color.Gainsboro
        Me.btnCrash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCrash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCrash.Location = New System.Drawing.Point(384, 7)
        Me.btnCrash.Name = "btnCrash"
        Me.btnCrash.Size = New System.Drawing.Size(84, 23)
        Me.btnCrash.TabIndex = 52
        Me.btnCrash.Text = "Browse"
        Me.btnCrash.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Snare:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.MellaVio.My.Resources.Resources.HitSnare
        Me.PictureBox2.Location = New System.Drawing.Point(195, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(109, 102)
        Me.PictureBox2.TabIndex = 50
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.btnOther)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.tbMinY)
        Me.Panel1.Controls.Add(Me.btnKick)
        Me.Panel1.Controls.Add(Me.lblMinYThresh)
        Me.Panel1.Location = New System.Drawing.Point(6, 281)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(478, 102)
        Me.Panel1.TabIndex = 51
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(314, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(154, 55)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "Hold A to trigger the other here.  Don't ask me what to put here."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(308, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Other:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOther
        '
        Me.btnOther.BackColor = System.Drawing.Color.Gainsboro
        Me.btnOther.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOther.Location = New System.Drawing.Point(384, 7)
        Me.btnOther.Name = "btnOther"
        Me.btnOther.Size = New System.Drawing.Size(84, 23)
        Me.btnOther.TabIndex = 52
        Me.btnOther.Text = "Browse"
        Me.btnOther.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Kick Drum:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.MellaVio.My.Resources.Resources.HitKick
        Me.PictureBox3.Location = New System.Drawing.Point(195, -1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(109, 102)
        Me.PictureBox3.TabIndex = 50
        Me.PictureBox3.TabStop = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Btn 1:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLoop1
        '
        Me.btnLoop1.BackColor = System.Drawing.Color.Silver
        Me.btnLoop1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoop1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoop1.Location = New System.Drawing.Point(48, 34)
        Me.btnLoop1.Name = "btnLoop1"
        Me.btnLoop1.Size = New System.Drawing.Size(105, 23)
        Me.btnLoop1.TabIndex = 52
        Me.btnLoop1.Text = "Browse"
        Me.btnLoop1.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(161, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Btn 2:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLoop2
        '
        Me.btnLoop2.BackColor = System.Drawing.Color.Silver
        Me.btnLoop2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoop2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoop2.Location = New System.Drawing.Point(206, 34)
        Me.btnLoop2.Name = "btnLoop2"
        Me.btnLoop2.Size = New System.Drawing.Size(105, 23)
        Me.btnLoop2.TabIndex = 54
        Me.btnLoop2.Text = "Browse"
        Me.btnLoop2.UseVisualStyleBackColor = False
        '
        'cmbPreset
        '
        Me.cmbPreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPreset.FormattingEnabled = True
        Me.cmbPreset.Location = New System.Drawing.Point(46, 6)
        Me.cmbPreset.Name = "cmbPreset"
        Me.cmbPreset.Size = New System.Drawing.Size(369, 21)
        Me.cmbPreset.TabIndex = 57
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 13)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Preset:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSavePreset
        '
        Me.btnSavePreset.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSavePreset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSavePreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePreset.Location = New System.Drawing.Point(421, 6)
        Me.btnSavePreset.Name = "btnSavePreset"
        Me.btnSavePreset.Size = New System.Drawing.Size(63, 21)
        Me.btnSavePreset.TabIndex = 58
        Me.btnSavePreset.Text = "Save"
        Me.btnSavePreset.UseVisualStyleBackColor = False
        '
        'frmWiiDrums
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(489, 388)
        Me.Controls.Add(Me.btnSavePreset)
        Me.Controls.Add(Me.cmbPreset)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnLoop2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnLoop1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSnare)
        Me.Controls.Add(Me.pnlHiHat)
        Me.Controls.Add(Me.cmbOutput)
        Me.Controls.Add(Me.Label9)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWiiDrums"
        Me.Text = "Wii Play the Drums by Alex Sample"
        Me.pnlHiHat.ResumeLayout(False)
        Me.pnlHiHat.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMinX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMinY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMaxZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSnare.ResumeLayout(False)
        Me.pnlSnare.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHiHat As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbMinX As System.Windows.Forms.TrackBar
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnClosedHat As System.Windows.Forms.Button
    Friend WithEvents cmbOutput As System.Windows.Forms.ComboBox
    Friend WithEvents lblMinXThresh As System.Windows.Forms.Label
    Friend WithEvents lblMinYThresh As System.Windows.Forms.Label
    Friend WithEvents btnKick As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbMinY As System.Windows.Forms.TrackBar
    Friend WithEvents lblMaxZThresh As System.Windows.Forms.Label
    Friend WithEvents btnSnare As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbMaxZ As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOpenHat As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlSnare As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCrash As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnOther As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnLoop1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnLoop2 As System.Windows.Forms.Button
    Friend WithEvents cmbPreset As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnSavePreset As System.Windows.Forms.Button

End Class
