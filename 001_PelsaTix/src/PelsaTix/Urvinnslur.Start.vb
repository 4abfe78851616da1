Imports Microsoft.Win32

Namespace PelsaTix
Partial Public Class Urvinnslur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Position 99 is passed as the indicator argument to every ReadSeq in this form; the array
    ''' must keep at least 100 entries.
    ''' </summary>
    Protected aqm() As Char = New String("0"c, 100).ToCharArray()
    Protected aqn As Char = "0"c
    Protected aqo As Char = "0"c

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Urvinnslur))
        Me.components = New System.ComponentModel.Container()
        Me.ioteljari = New System.Windows.Forms.Label()
        Me.LblTeljari = New System.Windows.Forms.Label()
        Me.lblKjordeild = New System.Windows.Forms.Label()
        Me.LblGotur = New System.Windows.Forms.Label()
        Me.lblTexti = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.Msg = New System.Windows.Forms.Label()
        Me.BtnUtlistun = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.CboGotur = New System.Windows.Forms.ComboBox()
        Me.CboListi = New System.Windows.Forms.ComboBox()
        Me.CboFarTil = New System.Windows.Forms.ComboBox()
        Me.cboFarFra = New System.Windows.Forms.ComboBox()
        Me.chkGotur = New System.Windows.Forms.CheckBox()
        Me.chkHverfi = New System.Windows.Forms.CheckBox()
        Me.chkAldur = New System.Windows.Forms.CheckBox()
        Me.lblFyrirsogn = New System.Windows.Forms.Label()
        Me.lblGeymalit = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'ioteljari
        '
        Me.ioteljari.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ioteljari.AutoSize = True
        Me.ioteljari.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ioteljari.Location = New System.Drawing.Point(418, 233)
        Me.ioteljari.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ioteljari.Name = "ioteljari"
        Me.ioteljari.Size = New System.Drawing.Size(39, 13)
        Me.ioteljari.TabIndex = 65
        Me.ioteljari.Text = "ioteljari"
        '
        'LblTeljari
        '
        Me.LblTeljari.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblTeljari.AutoSize = True
        Me.LblTeljari.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTeljari.Location = New System.Drawing.Point(154, 233)
        Me.LblTeljari.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblTeljari.Name = "LblTeljari"
        Me.LblTeljari.Size = New System.Drawing.Size(49, 13)
        Me.LblTeljari.TabIndex = 64
        Me.LblTeljari.Text = "LblTeljari"
        '
        'lblKjordeild
        '
        Me.lblKjordeild.AutoSize = True
        Me.lblKjordeild.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblKjordeild.Location = New System.Drawing.Point(15, 200)
        Me.lblKjordeild.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblKjordeild.Name = "lblKjordeild"
        Me.lblKjordeild.Size = New System.Drawing.Size(57, 13)
        Me.lblKjordeild.TabIndex = 63
        Me.lblKjordeild.Text = "lblKjordeild"
        '
        'LblGotur
        '
        Me.LblGotur.AutoSize = True
        Me.LblGotur.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblGotur.Location = New System.Drawing.Point(154, 143)
        Me.LblGotur.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblGotur.Name = "LblGotur"
        Me.LblGotur.Size = New System.Drawing.Size(33, 13)
        Me.LblGotur.TabIndex = 62
        Me.LblGotur.Text = "Götur"
        '
        'lblTexti
        '
        Me.lblTexti.AutoSize = True
        Me.lblTexti.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTexti.Location = New System.Drawing.Point(154, 96)
        Me.lblTexti.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTexti.Name = "lblTexti"
        Me.lblTexti.Size = New System.Drawing.Size(25, 13)
        Me.lblTexti.TabIndex = 61
        Me.lblTexti.Text = "Listi"
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label5.Location = New System.Drawing.Point(312, 49)
        Me.label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(71, 13)
        Me.label5.TabIndex = 60
        Me.label5.Text = "Fæðingarár til"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.label4.Location = New System.Drawing.Point(154, 49)
        Me.label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(76, 13)
        Me.label4.TabIndex = 59
        Me.label4.Text = "Fæðingarár frá"
        '
        'Msg
        '
        Me.Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Msg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Msg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Msg.Location = New System.Drawing.Point(118, 254)
        Me.Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(340, 20)
        Me.Msg.TabIndex = 58
        Me.Msg.Text = "Hægri smella/Tvísmella  á línu = Valmynd"
        Me.Msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnUtlistun
        '
        Me.BtnUtlistun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUtlistun.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUtlistun.Image = CType(resources.GetObject("BtnUtlistun.Image"), System.Drawing.Image)
        Me.BtnUtlistun.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnUtlistun.Location = New System.Drawing.Point(393, 149)
        Me.BtnUtlistun.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnUtlistun.Name = "BtnUtlistun"
        Me.BtnUtlistun.Size = New System.Drawing.Size(64, 54)
        Me.BtnUtlistun.TabIndex = 52
        Me.BtnUtlistun.Text = "Útlistun"
        Me.BtnUtlistun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnUtlistun.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(18, 252)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(77, 24)
        Me.btnExit.TabIndex = 53
        Me.btnExit.Text = "&Hætta"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboGotur
        '
        Me.CboGotur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboGotur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboGotur.FormattingEnabled = True
        Me.CboGotur.Location = New System.Drawing.Point(152, 161)
        Me.CboGotur.Name = "CboGotur"
        Me.CboGotur.Size = New System.Drawing.Size(145, 21)
        Me.CboGotur.TabIndex = 51
        '
        'CboListi
        '
        Me.CboListi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboListi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboListi.FormattingEnabled = True
        Me.CboListi.Location = New System.Drawing.Point(152, 114)
        Me.CboListi.Name = "CboListi"
        Me.CboListi.Size = New System.Drawing.Size(145, 21)
        Me.CboListi.TabIndex = 49
        '
        'CboFarTil
        '
        Me.CboFarTil.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboFarTil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFarTil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboFarTil.FormattingEnabled = True
        Me.CboFarTil.Location = New System.Drawing.Point(314, 67)
        Me.CboFarTil.Name = "CboFarTil"
        Me.CboFarTil.Size = New System.Drawing.Size(145, 21)
        Me.CboFarTil.TabIndex = 47
        '
        'cboFarFra
        '
        Me.cboFarFra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFarFra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFarFra.FormattingEnabled = True
        Me.cboFarFra.Location = New System.Drawing.Point(152, 67)
        Me.cboFarFra.Name = "cboFarFra"
        Me.cboFarFra.Size = New System.Drawing.Size(145, 21)
        Me.cboFarFra.TabIndex = 46
        '
        'chkGotur
        '
        Me.chkGotur.AutoSize = True
        Me.chkGotur.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGotur.Location = New System.Drawing.Point(44, 163)
        Me.chkGotur.Margin = New System.Windows.Forms.Padding(2)
        Me.chkGotur.Name = "chkGotur"
        Me.chkGotur.Size = New System.Drawing.Size(95, 17)
        Me.chkGotur.TabIndex = 50
        Me.chkGotur.Text = "Birta nafnalista"
        Me.chkGotur.UseVisualStyleBackColor = True
        '
        'chkHverfi
        '
        Me.chkHverfi.AutoSize = True
        Me.chkHverfi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHverfi.Location = New System.Drawing.Point(18, 116)
        Me.chkHverfi.Margin = New System.Windows.Forms.Padding(2)
        Me.chkHverfi.Name = "chkHverfi"
        Me.chkHverfi.Size = New System.Drawing.Size(124, 17)
        Me.chkHverfi.TabIndex = 48
        Me.chkHverfi.Text = "Velja hverfaskiptingu"
        Me.chkHverfi.UseVisualStyleBackColor = True
        '
        'chkAldur
        '
        Me.chkAldur.AutoSize = True
        Me.chkAldur.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAldur.Location = New System.Drawing.Point(18, 67)
        Me.chkAldur.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAldur.Name = "chkAldur"
        Me.chkAldur.Size = New System.Drawing.Size(122, 17)
        Me.chkAldur.TabIndex = 45
        Me.chkAldur.Text = "Velja aldursskiptingu"
        Me.chkAldur.UseVisualStyleBackColor = True
        '
        'lblFyrirsogn
        '
        Me.lblFyrirsogn.AutoSize = True
        Me.lblFyrirsogn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFyrirsogn.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFyrirsogn.Location = New System.Drawing.Point(14, 20)
        Me.lblFyrirsogn.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFyrirsogn.Name = "lblFyrirsogn"
        Me.lblFyrirsogn.Size = New System.Drawing.Size(89, 20)
        Me.lblFyrirsogn.TabIndex = 57
        Me.lblFyrirsogn.Text = "lblFyrirsogn"
        '
        'lblGeymalit
        '
        Me.lblGeymalit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeymalit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGeymalit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblGeymalit.Location = New System.Drawing.Point(285, 20)
        Me.lblGeymalit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGeymalit.Name = "lblGeymalit"
        Me.lblGeymalit.Size = New System.Drawing.Size(64, 20)
        Me.lblGeymalit.TabIndex = 55
        Me.lblGeymalit.Text = "Geyma lit"
        Me.lblGeymalit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGeymalit.Visible = False
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.label2.Location = New System.Drawing.Point(362, 18)
        Me.label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(107, 22)
        Me.label2.TabIndex = 54
        Me.label2.Text = "Úrvinnslur"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Urvinnslur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 295)
        Me.Controls.Add(Me.CboGotur)
        Me.Controls.Add(Me.CboListi)
        Me.Controls.Add(Me.CboFarTil)
        Me.Controls.Add(Me.cboFarFra)
        Me.Controls.Add(Me.ioteljari)
        Me.Controls.Add(Me.LblTeljari)
        Me.Controls.Add(Me.lblKjordeild)
        Me.Controls.Add(Me.LblGotur)
        Me.Controls.Add(Me.lblTexti)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.BtnUtlistun)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.chkGotur)
        Me.Controls.Add(Me.chkHverfi)
        Me.Controls.Add(Me.chkAldur)
        Me.Controls.Add(Me.lblFyrirsogn)
        Me.Controls.Add(Me.lblGeymalit)
        Me.Controls.Add(Me.label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(498, 333)
        Me.Name = "Urvinnslur"
        Me.Text = "Íbúasýn - Útlistanir"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components holds timer1, which was created with Me.components, so disposing the
        ' container also disposes the timer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public Sub New()
        ' Runs before InitializeComponent, so every control field is still Nothing at this point.
        AddVarsTo_Urvinnslur()
        ' Þessi kall er áskilið af hönnuði
        InitializeComponent()
        ' Applied after InitializeComponent so it replaces the designer font. Controls without
        ' their own Font inherit it. The buttons, combo boxes, lblFyrirsogn and label2 set their
        ' own fonts and keep them. Because AutoScaleMode is Font, the layout scales with the new
        ' size.
        Me.Font = SystemFonts.IconTitleFont
        ' SystemEvents is static and keeps a reference to this form until the handler is removed
        ' in FormClosing; without that removal the form is never collected.
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Window-category changes are the only ones handled here. All other preference categories are
    ''' ignored.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As UserPreferenceChangedEventArgs)
        If e.Category = UserPreferenceCategory.Window Then
            ' Match window font to system change
            Me.Font = SystemFonts.IconTitleFont
        End If
    End Sub

    ''' <summary>
    ''' The order matters. The age lists are filled first because they need only the current year.
    ''' The files must be open before the list fills that read them, and the street list is filled
    ''' last, whatever the listing type.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load


        Me.CenterToScreen()                             'Staðsetur myndina í miðjum skjá
        Me.Cursor = Cursors.WaitCursor

        '*******************************************
        '* INIT                                    *
        '*******************************************
        timer1.Interval = CInt(Globals.xgblTimerTimi2)

        ' CInt rounds the global to a whole number of milliseconds before it becomes the interval.
        timer1.Start()                                  'Stillir klukku

        fyllaCboAldur()

        ' All ten files are opened read-only on the same database. FormClosing closes each of them
        ' in this same order.
        IL0000P.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# Stofnanaskrá
        IS0000P.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# Starfsemis. fyrirt.
        IK0000P.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# ÍBÚAR 
        IG0002L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# Götuskrá
        IG0003L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# Húsalýsing
        IG0004L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# Skólahverfi
        IG0005L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# Leikskólahverfi
        IG0010L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# Kjördeildarskrá
        IH0000P.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)            '# Hverfaskrá
        IQ0000P.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Unspecified)              '# Heimilisfangaskrá yfirl.

        ' These start hidden. Of the three, only the Kjord branch below makes one visible again,
        ' and the two counter labels stay hidden here.
        lblKjordeild.Visible = False
        ioteljari.Visible = False
        LblTeljari.Visible = False


        ' The global is compared with blank-padded seven-character values, so trailing spaces must
        ' match exactly. Any other value fills no list and leaves adgerd untouched.
        If Globals.xglburvinnslur = "Hverfi " Then
            lblFyrirsogn.Text = "Útlistun úr hverfaskrá"

            FyllaCboHverfi()

            ' adgerd gets a one-letter code for the listing type: H, G, S, L or K.
            adgerd = ASNA.VisualRPG.Runtime.MemUnit.MergeRight("H", adgerd)
        ElseIf Globals.xglburvinnslur = "Gaggo  " Then
            lblFyrirsogn.Text = "Útlistun úr gagnfr.skólaskrá"

            FyllaCboGaggov()

            adgerd = ASNA.VisualRPG.Runtime.MemUnit.MergeRight("G", adgerd)
        ElseIf Globals.xglburvinnslur = "Skoli  " Then
            lblFyrirsogn.Text = "Útlistun úr skólahverfaskrá"

            FyllaCboskolahv()

            adgerd = ASNA.VisualRPG.Runtime.MemUnit.MergeRight("S", adgerd)
        ElseIf Globals.xglburvinnslur = "Leiksk " Then
            lblFyrirsogn.Text = "Útlistun úr leikskólahverfaskrá"

            FyllaCboLeiksk()

            adgerd = ASNA.VisualRPG.Runtime.MemUnit.MergeRight("L", adgerd)
        ElseIf Globals.xglburvinnslur = "Kjord  " Then
            lblFyrirsogn.Text = "Útlistun úr kjördeildaskrá"

            FyllaCboKjord()

            adgerd = ASNA.VisualRPG.Runtime.MemUnit.MergeRight("K", adgerd)

            lblKjordeild.Text = "Athugið að kjörlisti miðast við þá sem eru orðnir 18 ára í dag!"
            lblKjordeild.Visible = True

        End If

        ' This runs for every listing type, including a global that matched none of the branches
        ' above and left adgerd unchanged.
        fyllaCbogotur()

        ' The heading is trimmed, then padded or cut to exactly 35 characters.
        Globals.xglbFyrirsogn = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(lblFyrirsogn.Text.Trim, 35)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The handler is removed before the files are closed. Each Close pairs with an Open in
    ''' Form1_Load.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
        IL0000P.Close()
        IS0000P.Close()
        IK0000P.Close()
        IG0002L.Close()
        IG0003L.Close()
        IG0004L.Close()
        IG0005L.Close()
        IG0010L.Close()
        IH0000P.Close()
        IQ0000P.Close()
    End Sub

    ''' <summary>
    ''' Each age combo gets "*Allt" followed by one row per age. The defaults are picked by the
    ''' global listing type while the rows are added.
    ''' </summary>
    Private Sub fyllaCboAldur()

        Dim num As Decimal
        Dim fae As Decimal
        Dim aldur As String = "   "    'RPG 3L aldur
        Dim theText As String = "    "   'RPG 4L fæðingarár

        'Fyllir afkastaið á inntaksskjá.
        chkAldur.Enabled = True
        ' Checked by default. For Kjord the loop then disables it at age 18, so it stays checked
        ' but cannot be cleared.
        chkAldur.Checked = True

        cboFarFra.Items.Add("*Allt")
        CboFarTil.Items.Add("*Allt")

        num = 0
        ' Ages 0 to 105 inclusive give 106 rows after "*Allt". Each row pairs the current year
        ' minus the age with the age; in year Y, age 18 lists Y-18.
        Do While num <= 105

            fae = 0
            ' The age is subtracted from the four-digit current year and truncated to four whole
            ' digits. At age 0 this is the current year itself.
            fae = ASNA.VisualRPG.Runtime.FixedDecimal.Truncate(ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4() - num, 4, 0, False)


            ' Both buffers are exactly as wide as the digit counts, three for age and four for
            ' year. MergeRight therefore overwrites them completely on each pass, and nothing is
            ' left over from the previous row.
            aldur = ASNA.VisualRPG.Runtime.MemUnit.MergeRight(ASNA.VisualRPG.Runtime.MemUnit.DecimalToMemUnits(num, 3, 0), aldur)
            theText = ASNA.VisualRPG.Runtime.MemUnit.MergeRight(ASNA.VisualRPG.Runtime.MemUnit.DecimalToMemUnits(fae, 4, 0), theText)

            ' DecimalToMemUnits gives zero-filled digits, so the leading zeros are blanked: 5
            ' becomes "  5" and 12 becomes " 12". The default checks below compare against exactly
            ' these forms.
            If (num < 10) Then
                aldur = ASNA.VisualRPG.Runtime.MemUnit.MergeLeft("  ", aldur)
            ElseIf num < 100 Then
                aldur = ASNA.VisualRPG.Runtime.MemUnit.MergeLeft(" ", aldur)
            End If

            cboFarFra.Items.Add(theText & " : Aldur = " & aldur)
            CboFarTil.Items.Add(theText & " : Aldur = " & aldur)

            ' Setting Text on a DropDownList selects the item with that text. Frá holds the oldest
            ' age and Til the youngest, so Frá is the earlier birth year.
            If Globals.xglburvinnslur = "Gaggo  " Then
                ' The resulting default ranges are ages 13 to 16 here, 6 to 12 for Skoli and 0 to
                ' 5 for Leiksk. Each item is matched on the pass that adds it.
                If aldur = " 13" Then
                    CboFarTil.Text = theText & " : Aldur = " & aldur
                End If
                If aldur = " 16" Then
                    cboFarFra.Text = theText & " : Aldur = " & aldur
                End If
            End If

            If Globals.xglburvinnslur = "Skoli  " Then
                If aldur = "  6" Then
                    CboFarTil.Text = theText & " : Aldur = " & aldur
                End If
                If aldur = " 12" Then
                    cboFarFra.Text = theText & " : Aldur = " & aldur
                End If
            End If

            If Globals.xglburvinnslur = "Leiksk " Then
                If aldur = "  0" Then
                    CboFarTil.Text = theText & " : Aldur = " & aldur
                End If
                If aldur = "  5" Then
                    cboFarFra.Text = theText & " : Aldur = " & aldur
                End If
            End If

            ' For the polling list, the range is fixed at ages 18 to 105 and all age controls are
            ' disabled so the user cannot change it.
            If Globals.xglburvinnslur = "Kjord  " Then
                If aldur = " 18" Then
                    CboFarTil.Text = theText & " : Aldur = " & aldur
                    ' The age-18 row comes before the age-105 row. cboFarFra is therefore already
                    ' disabled when its Text is set below, and setting Text still selects the
                    ' item.
                    cboFarFra.Enabled = False
                    CboFarTil.Enabled = False
                    chkAldur.Enabled = False
                End If
                If aldur = "105" Then
                    cboFarFra.Text = theText & " : Aldur = " & aldur
                End If
            End If
            num = num + 1
        Loop

        ' Only the district listing defaults to "*Allt". The other types rely on the matches
        ' inside the loop.
        If Globals.xglburvinnslur = "Hverfi " Then
            ' "*Allt" was added first, so this selects item 0 in both combos.
            cboFarFra.Text = "*Allt"
            CboFarTil.Text = "*Allt"
        End If
    End Sub


    ''' <summary>
    ''' Reads the district file from its start in key order. Each record adds a row made of its
    ''' right-aligned four-character number and its name. All other street controls are then locked
    ''' to "*Allt".
    ''' </summary>
    Private Sub FyllaCboHverfi()

        Dim txthverfi As String = "    "

        'Fyllir afkastaið á inntaksskjá.
        CboListi.Items.Add("*Allt")

        Dim lk0 As ASNA.VisualRPG.Runtime.DBFile = IH0000P
        ' Key part 1 is set to -9999, the lowest value a four-digit field holds, so the seek
        ' places the cursor before the first record.
        Dim lykill = TryCast(CObj(lk0), IH0000P_f).KeyIH0000P1
        lykill.IHHVER = -9999
        lykill.KeyPartCount = 1
        ' lk0 and IH0000P are the same file object, so the key set through lykill is the one
        ' passed to Seek.
        lk0.Seek("*FILE", TryCast(CObj(IH0000P), IH0000P_f).KeyIH0000P1, 47)

        ekkitil = "0"c
        ' Each ReadSeq fills IHHVER and IHHVEH from the next record. Those two fields are what the
        ' loop formats.
        IH0000P.ReadSeq("*FILE", True, False, aqm(99))
        ' ekkitil becomes "1" once the "%eof" thread slot is set after a read; the loop stops on
        ' that.
        ekkitil = If(ekkitil = "0"c, If(CBool(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c), "1"c)

        ' On an empty file the first read already sets the end-of-file slot. The loop body never
        ' runs and CboListi holds only "*Allt".
        While ekkitil = "0"c

            ' Right-aligns the number to four characters with blanks: 7 becomes "   7" and 42
            ' becomes "  42".
            txthverfi = ASNA.VisualRPG.Runtime.MemUnit.MergeRight(ASNA.VisualRPG.Runtime.MemUnit.DecimalToMemUnits(IHHVER, 4, 0), txthverfi)
            ' The padding is chosen by size: 7 becomes "0007" and then gets three blanks. Numbers
            ' of 1000 or more keep all four digits unchanged.
            If IHHVER < 10 Then
                txthverfi = ASNA.VisualRPG.Runtime.MemUnit.MergeLeft("   ", txthverfi)
            ElseIf IHHVER < 100 Then
                txthverfi = ASNA.VisualRPG.Runtime.MemUnit.MergeLeft("  ", txthverfi)
            ElseIf IHHVER < 1000 Then
                txthverfi = ASNA.VisualRPG.Runtime.MemUnit.MergeLeft(" ", txthverfi)
            End If
            ' Each row is the four-character number, one space, then the name field as read.
            CboListi.Items.Add(txthverfi & " " & IHHVEH)

            ' ekkitil must be reset before each read. Otherwise a "1" would short-circuit the If
            ' and the end-of-file slot would never be consulted again.
            ekkitil = "0"c
            IH0000P.ReadSeq("*FILE", True, False, aqm(99))
            ekkitil = If(ekkitil = "0"c, If(CBool(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c), "1"c)

        End While

        ' Selects the first row, so the default is all districts.
        CboListi.Text = "*Allt"

        ' The district listing offers no street name list, so those controls are disabled and the
        ' district choice is checked.
        chkGotur.Enabled = False
        CboGotur.Text = "*Allt"
        CboGotur.Enabled = False
        LblGotur.Enabled = False

        chkGotur.Checked = False
        ' The district choice is checked, and the name list option is left unchecked and disabled
        ' above.
        chkHverfi.Checked = True

    End Sub

End Class
End Namespace
