<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKeyBored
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKeyBored))
        Me.TxtMainLetter = New System.Windows.Forms.TextBox()
        Me.C9 = New System.Windows.Forms.Button()
        Me.C8 = New System.Windows.Forms.Button()
        Me.C7 = New System.Windows.Forms.Button()
        Me.C4 = New System.Windows.Forms.Button()
        Me.C5 = New System.Windows.Forms.Button()
        Me.C6 = New System.Windows.Forms.Button()
        Me.C1 = New System.Windows.Forms.Button()
        Me.C2 = New System.Windows.Forms.Button()
        Me.C3 = New System.Windows.Forms.Button()
        Me.C0 = New System.Windows.Forms.Button()
        Me.CalculatorInput = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnEng = New System.Windows.Forms.Button()
        Me.W = New System.Windows.Forms.Button()
        Me.EI = New System.Windows.Forms.Button()
        Me.Y = New System.Windows.Forms.Button()
        Me.T = New System.Windows.Forms.Button()
        Me.R = New System.Windows.Forms.Button()
        Me.O = New System.Windows.Forms.Button()
        Me.I = New System.Windows.Forms.Button()
        Me.U = New System.Windows.Forms.Button()
        Me.H = New System.Windows.Forms.Button()
        Me.G = New System.Windows.Forms.Button()
        Me.F = New System.Windows.Forms.Button()
        Me.D = New System.Windows.Forms.Button()
        Me.S = New System.Windows.Forms.Button()
        Me.A = New System.Windows.Forms.Button()
        Me.DI = New System.Windows.Forms.Button()
        Me.GI = New System.Windows.Forms.Button()
        Me.P = New System.Windows.Forms.Button()
        Me.B = New System.Windows.Forms.Button()
        Me.C = New System.Windows.Forms.Button()
        Me.X = New System.Windows.Forms.Button()
        Me.Z = New System.Windows.Forms.Button()
        Me.TI = New System.Windows.Forms.Button()
        Me.KI = New System.Windows.Forms.Button()
        Me.L = New System.Windows.Forms.Button()
        Me.K = New System.Windows.Forms.Button()
        Me.J = New System.Windows.Forms.Button()
        Me.TH = New System.Windows.Forms.Button()
        Me.CH = New System.Windows.Forms.Button()
        Me.ZI = New System.Windows.Forms.Button()
        Me.WI = New System.Windows.Forms.Button()
        Me.M = New System.Windows.Forms.Button()
        Me.N = New System.Windows.Forms.Button()
        Me.CPACEF = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.CC = New System.Windows.Forms.Button()
        Me.Q = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TxtMainLetter
        '
        Me.TxtMainLetter.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.TxtMainLetter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtMainLetter, "TxtMainLetter")
        Me.TxtMainLetter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtMainLetter.Name = "TxtMainLetter"
        '
        'C9
        '
        Me.C9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C9, "C9")
        Me.C9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C9.Name = "C9"
        Me.C9.UseVisualStyleBackColor = False
        '
        'C8
        '
        Me.C8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C8, "C8")
        Me.C8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C8.Name = "C8"
        Me.C8.UseVisualStyleBackColor = False
        '
        'C7
        '
        Me.C7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C7, "C7")
        Me.C7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C7.Name = "C7"
        Me.C7.UseVisualStyleBackColor = False
        '
        'C4
        '
        Me.C4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C4, "C4")
        Me.C4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C4.Name = "C4"
        Me.C4.UseVisualStyleBackColor = False
        '
        'C5
        '
        Me.C5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C5, "C5")
        Me.C5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C5.Name = "C5"
        Me.C5.UseVisualStyleBackColor = False
        '
        'C6
        '
        Me.C6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C6, "C6")
        Me.C6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C6.Name = "C6"
        Me.C6.UseVisualStyleBackColor = False
        '
        'C1
        '
        Me.C1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C1, "C1")
        Me.C1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C1.Name = "C1"
        Me.C1.UseVisualStyleBackColor = False
        '
        'C2
        '
        Me.C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C2, "C2")
        Me.C2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C2.Name = "C2"
        Me.C2.UseVisualStyleBackColor = False
        '
        'C3
        '
        Me.C3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C3, "C3")
        Me.C3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C3.Name = "C3"
        Me.C3.UseVisualStyleBackColor = False
        '
        'C0
        '
        Me.C0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C0, "C0")
        Me.C0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C0.Name = "C0"
        Me.C0.UseVisualStyleBackColor = False
        '
        'CalculatorInput
        '
        resources.ApplyResources(Me.CalculatorInput, "CalculatorInput")
        Me.CalculatorInput.Name = "CalculatorInput"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Name = "Panel1"
        '
        'BtnEng
        '
        Me.BtnEng.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.BtnEng, "BtnEng")
        Me.BtnEng.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnEng.Name = "BtnEng"
        Me.BtnEng.UseVisualStyleBackColor = False
        '
        'W
        '
        Me.W.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.W, "W")
        Me.W.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.W.Name = "W"
        Me.W.UseVisualStyleBackColor = False
        '
        'EI
        '
        Me.EI.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.EI, "EI")
        Me.EI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EI.Name = "EI"
        Me.EI.UseVisualStyleBackColor = False
        '
        'Y
        '
        Me.Y.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.Y, "Y")
        Me.Y.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Y.Name = "Y"
        Me.Y.UseVisualStyleBackColor = False
        '
        'T
        '
        Me.T.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.T, "T")
        Me.T.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.T.Name = "T"
        Me.T.UseVisualStyleBackColor = False
        '
        'R
        '
        Me.R.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.R, "R")
        Me.R.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.R.Name = "R"
        Me.R.UseVisualStyleBackColor = False
        '
        'O
        '
        Me.O.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.O, "O")
        Me.O.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.O.Name = "O"
        Me.O.UseVisualStyleBackColor = False
        '
        'I
        '
        Me.I.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.I, "I")
        Me.I.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.I.Name = "I"
        Me.I.UseVisualStyleBackColor = False
        '
        'U
        '
        Me.U.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.U, "U")
        Me.U.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.U.Name = "U"
        Me.U.UseVisualStyleBackColor = False
        '
        'H
        '
        Me.H.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.H, "H")
        Me.H.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.H.Name = "H"
        Me.H.UseVisualStyleBackColor = False
        '
        'G
        '
        Me.G.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.G, "G")
        Me.G.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.G.Name = "G"
        Me.G.UseVisualStyleBackColor = False
        '
        'F
        '
        Me.F.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.F, "F")
        Me.F.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.F.Name = "F"
        Me.F.UseVisualStyleBackColor = False
        '
        'D
        '
        Me.D.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.D, "D")
        Me.D.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D.Name = "D"
        Me.D.UseVisualStyleBackColor = False
        '
        'S
        '
        Me.S.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.S, "S")
        Me.S.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.S.Name = "S"
        Me.S.UseVisualStyleBackColor = False
        '
        'A
        '
        Me.A.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.A, "A")
        Me.A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.A.Name = "A"
        Me.A.UseVisualStyleBackColor = False
        '
        'DI
        '
        Me.DI.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.DI, "DI")
        Me.DI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DI.Name = "DI"
        Me.DI.UseVisualStyleBackColor = False
        '
        'GI
        '
        Me.GI.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.GI, "GI")
        Me.GI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GI.Name = "GI"
        Me.GI.UseVisualStyleBackColor = False
        '
        'P
        '
        Me.P.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.P, "P")
        Me.P.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P.Name = "P"
        Me.P.UseVisualStyleBackColor = False
        '
        'B
        '
        Me.B.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.B, "B")
        Me.B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.B.Name = "B"
        Me.B.UseVisualStyleBackColor = False
        '
        'C
        '
        Me.C.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C, "C")
        Me.C.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C.Name = "C"
        Me.C.UseVisualStyleBackColor = False
        '
        'X
        '
        Me.X.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.X, "X")
        Me.X.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.X.Name = "X"
        Me.X.UseVisualStyleBackColor = False
        '
        'Z
        '
        Me.Z.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.Z, "Z")
        Me.Z.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Z.Name = "Z"
        Me.Z.UseVisualStyleBackColor = False
        '
        'TI
        '
        Me.TI.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.TI, "TI")
        Me.TI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TI.Name = "TI"
        Me.TI.UseVisualStyleBackColor = False
        '
        'KI
        '
        Me.KI.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.KI, "KI")
        Me.KI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.KI.Name = "KI"
        Me.KI.UseVisualStyleBackColor = False
        '
        'L
        '
        Me.L.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.L, "L")
        Me.L.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.L.Name = "L"
        Me.L.UseVisualStyleBackColor = False
        '
        'K
        '
        Me.K.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.K, "K")
        Me.K.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.K.Name = "K"
        Me.K.UseVisualStyleBackColor = False
        '
        'J
        '
        Me.J.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.J, "J")
        Me.J.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.J.Name = "J"
        Me.J.UseVisualStyleBackColor = False
        '
        'TH
        '
        Me.TH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.TH, "TH")
        Me.TH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TH.Name = "TH"
        Me.TH.UseVisualStyleBackColor = False
        '
        'CH
        '
        Me.CH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.CH, "CH")
        Me.CH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CH.Name = "CH"
        Me.CH.UseVisualStyleBackColor = False
        '
        'ZI
        '
        Me.ZI.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.ZI, "ZI")
        Me.ZI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ZI.Name = "ZI"
        Me.ZI.UseVisualStyleBackColor = False
        '
        'WI
        '
        Me.WI.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.WI, "WI")
        Me.WI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.WI.Name = "WI"
        Me.WI.UseVisualStyleBackColor = False
        '
        'M
        '
        Me.M.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.M, "M")
        Me.M.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.M.Name = "M"
        Me.M.UseVisualStyleBackColor = False
        '
        'N
        '
        Me.N.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.N, "N")
        Me.N.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.N.Name = "N"
        Me.N.UseVisualStyleBackColor = False
        '
        'CPACEF
        '
        Me.CPACEF.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.CPACEF, "CPACEF")
        Me.CPACEF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CPACEF.Name = "CPACEF"
        Me.CPACEF.UseVisualStyleBackColor = False
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.BtnOk, "BtnOk")
        Me.BtnOk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.BtnClose, "BtnClose")
        Me.BtnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'CC
        '
        Me.CC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.CC, "CC")
        Me.CC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CC.Name = "CC"
        Me.CC.UseVisualStyleBackColor = False
        '
        'Q
        '
        Me.Q.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.Q, "Q")
        Me.Q.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Q.Name = "Q"
        Me.Q.UseVisualStyleBackColor = False
        '
        'FrmKeyBored
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnEng)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.CPACEF)
        Me.Controls.Add(Me.TH)
        Me.Controls.Add(Me.CH)
        Me.Controls.Add(Me.ZI)
        Me.Controls.Add(Me.WI)
        Me.Controls.Add(Me.M)
        Me.Controls.Add(Me.N)
        Me.Controls.Add(Me.B)
        Me.Controls.Add(Me.C)
        Me.Controls.Add(Me.X)
        Me.Controls.Add(Me.Z)
        Me.Controls.Add(Me.TI)
        Me.Controls.Add(Me.KI)
        Me.Controls.Add(Me.L)
        Me.Controls.Add(Me.K)
        Me.Controls.Add(Me.J)
        Me.Controls.Add(Me.H)
        Me.Controls.Add(Me.G)
        Me.Controls.Add(Me.F)
        Me.Controls.Add(Me.D)
        Me.Controls.Add(Me.S)
        Me.Controls.Add(Me.A)
        Me.Controls.Add(Me.DI)
        Me.Controls.Add(Me.GI)
        Me.Controls.Add(Me.P)
        Me.Controls.Add(Me.O)
        Me.Controls.Add(Me.I)
        Me.Controls.Add(Me.U)
        Me.Controls.Add(Me.Y)
        Me.Controls.Add(Me.T)
        Me.Controls.Add(Me.R)
        Me.Controls.Add(Me.EI)
        Me.Controls.Add(Me.W)
        Me.Controls.Add(Me.Q)
        Me.Controls.Add(Me.C0)
        Me.Controls.Add(Me.CC)
        Me.Controls.Add(Me.C1)
        Me.Controls.Add(Me.C2)
        Me.Controls.Add(Me.C3)
        Me.Controls.Add(Me.C4)
        Me.Controls.Add(Me.C5)
        Me.Controls.Add(Me.C6)
        Me.Controls.Add(Me.C7)
        Me.Controls.Add(Me.C8)
        Me.Controls.Add(Me.C9)
        Me.Controls.Add(Me.TxtMainLetter)
        Me.Controls.Add(Me.CalculatorInput)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmKeyBored"
        Me.ShowIcon = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C9 As System.Windows.Forms.Button
    Friend WithEvents C8 As System.Windows.Forms.Button
    Friend WithEvents C7 As System.Windows.Forms.Button
    Friend WithEvents C4 As System.Windows.Forms.Button
    Friend WithEvents C5 As System.Windows.Forms.Button
    Friend WithEvents C6 As System.Windows.Forms.Button
    Friend WithEvents C1 As System.Windows.Forms.Button
    Friend WithEvents C2 As System.Windows.Forms.Button
    Friend WithEvents C3 As System.Windows.Forms.Button
    Friend WithEvents C0 As System.Windows.Forms.Button
    Friend WithEvents CalculatorInput As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents W As System.Windows.Forms.Button
    Friend WithEvents EI As System.Windows.Forms.Button
    Friend WithEvents Y As System.Windows.Forms.Button
    Friend WithEvents T As System.Windows.Forms.Button
    Friend WithEvents R As System.Windows.Forms.Button
    Friend WithEvents O As System.Windows.Forms.Button
    Friend WithEvents I As System.Windows.Forms.Button
    Friend WithEvents U As System.Windows.Forms.Button
    Friend WithEvents H As System.Windows.Forms.Button
    Friend WithEvents G As System.Windows.Forms.Button
    Friend WithEvents F As System.Windows.Forms.Button
    Friend WithEvents D As System.Windows.Forms.Button
    Friend WithEvents S As System.Windows.Forms.Button
    Friend WithEvents A As System.Windows.Forms.Button
    Friend WithEvents DI As System.Windows.Forms.Button
    Friend WithEvents GI As System.Windows.Forms.Button
    Friend WithEvents P As System.Windows.Forms.Button
    Friend WithEvents B As System.Windows.Forms.Button
    Friend WithEvents C As System.Windows.Forms.Button
    Friend WithEvents X As System.Windows.Forms.Button
    Friend WithEvents Z As System.Windows.Forms.Button
    Friend WithEvents TI As System.Windows.Forms.Button
    Friend WithEvents KI As System.Windows.Forms.Button
    Friend WithEvents L As System.Windows.Forms.Button
    Friend WithEvents K As System.Windows.Forms.Button
    Friend WithEvents J As System.Windows.Forms.Button
    Friend WithEvents TH As System.Windows.Forms.Button
    Friend WithEvents CH As System.Windows.Forms.Button
    Friend WithEvents ZI As System.Windows.Forms.Button
    Friend WithEvents WI As System.Windows.Forms.Button
    Friend WithEvents M As System.Windows.Forms.Button
    Friend WithEvents N As System.Windows.Forms.Button
    Friend WithEvents CPACEF As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnEng As System.Windows.Forms.Button
    Friend WithEvents CC As System.Windows.Forms.Button
    Friend WithEvents Q As System.Windows.Forms.Button
    Friend WithEvents TxtMainLetter As System.Windows.Forms.TextBox

End Class
