Partial Class DatabaseSectionDialog
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
    Friend WithEvents uxCancelButton As System.Windows.Forms.Button
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
    Friend WithEvents uxLabel2 As System.Windows.Forms.Label
    Friend WithEvents uxLabel3 As System.Windows.Forms.Label
    Friend WithEvents uxSectionKey As System.Windows.Forms.TextBox
    Friend WithEvents uxCaption As System.Windows.Forms.TextBox
    Friend WithEvents uxCategory As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Separator29 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator30 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator31 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator32 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator33 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator34 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator35 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextMenu2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto32 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto71 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto81 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto91 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TopRebar2 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar2 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar2 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar3 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar3 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar3 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar4 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar4 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar4 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar5 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar5 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar5 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar6 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar6 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar6 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar7 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar7 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar7 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar8 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar8 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar8 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar9 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar9 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar9 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar10 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar10 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar10 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar11 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar11 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar11 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar12 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar12 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar12 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar13 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar13 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar13 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar14 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar14 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar14 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar15 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar15 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar15 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar16 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar16 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar16 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar17 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar17 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar17 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TopRebar18 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar18 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar18 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar19 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar19 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar19 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar20 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar20 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar20 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar21 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar21 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar21 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar22 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar22 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar22 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents uxPageWidth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents TopRebar23 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar23 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar23 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar24 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar24 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar24 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar25 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar25 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar25 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar26 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar26 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar26 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar27 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar27 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar27 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents uxSectionEditor As SectionEditorControl
    Friend WithEvents uxDelete As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UIComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Me.uxAcceptButton = New System.Windows.Forms.Button
        Me.uxCancelButton = New System.Windows.Forms.Button
        Me.uxLabel1 = New System.Windows.Forms.Label
        Me.uxLabel2 = New System.Windows.Forms.Label
        Me.uxLabel3 = New System.Windows.Forms.Label
        Me.Separator29 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator30 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator31 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.uxPageWidth = New Janus.Windows.EditControls.UIComboBox
        Me.TopRebar27 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar27 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar27 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar26 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar26 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar26 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar25 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar25 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar25 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar24 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar24 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar24 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar23 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar23 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar23 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar22 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar22 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar22 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar21 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar21 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar21 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar20 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar20 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar20 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar19 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar19 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar19 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar18 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar18 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar18 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar17 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar17 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar17 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar16 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar16 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar16 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar15 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar15 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar15 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar14 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar14 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar14 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar13 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar13 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar13 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar12 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar12 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar12 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar11 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar11 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar11 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar10 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar10 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar10 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar9 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar9 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar9 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar8 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar8 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar8 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar7 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar7 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar7 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar6 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar6 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar6 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar5 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar5 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar5 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar4 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar4 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar4 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar3 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar3 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar3 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar2 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar2 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar2 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.uxSectionKey = New System.Windows.Forms.TextBox
        Me.uxCaption = New System.Windows.Forms.TextBox
        Me.uxCategory = New Janus.Windows.EditControls.UIComboBox
        Me.umInsertAutoTextMenu2 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextMenu")
        Me.Separator32 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umInsertAutoTextAuto32 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto3")
        Me.umInsertAutoTextAuto71 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto7")
        Me.Separator33 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umInsertAutoTextAuto81 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto8")
        Me.umInsertAutoTextAuto91 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto9")
        Me.Separator34 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator35 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.uxSectionEditor = New BRIROTEC.SectionEditorControl
        Me.uxDelete = New System.Windows.Forms.Button
        CType(Me.TopRebar27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxAcceptButton
        '
        Me.uxAcceptButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxAcceptButton.Enabled = False
        Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAcceptButton.Location = New System.Drawing.Point(800, 584)
        Me.uxAcceptButton.Name = "uxAcceptButton"
        Me.uxAcceptButton.TabIndex = 8
        Me.uxAcceptButton.Text = "&Ok"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uxCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxCancelButton.Location = New System.Drawing.Point(884, 584)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.TabIndex = 9
        Me.uxCancelButton.Text = "&Cancel"
        '
        'uxLabel1
        '
        Me.uxLabel1.Location = New System.Drawing.Point(8, 10)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(96, 20)
        Me.uxLabel1.TabIndex = 0
        Me.uxLabel1.Text = "Section Key:"
        Me.uxLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxLabel2
        '
        Me.uxLabel2.Location = New System.Drawing.Point(8, 36)
        Me.uxLabel2.Name = "uxLabel2"
        Me.uxLabel2.Size = New System.Drawing.Size(96, 20)
        Me.uxLabel2.TabIndex = 2
        Me.uxLabel2.Text = "Section Caption:"
        Me.uxLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxLabel3
        '
        Me.uxLabel3.Location = New System.Drawing.Point(8, 60)
        Me.uxLabel3.Name = "uxLabel3"
        Me.uxLabel3.Size = New System.Drawing.Size(96, 20)
        Me.uxLabel3.TabIndex = 4
        Me.uxLabel3.Text = "Section Category:"
        Me.uxLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Separator29
        '
        Me.Separator29.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator29.Key = "Separator"
        Me.Separator29.Name = "Separator29"
        '
        'Separator30
        '
        Me.Separator30.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator30.Key = "Separator"
        Me.Separator30.Name = "Separator30"
        '
        'Separator31
        '
        Me.Separator31.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator31.Key = "Separator"
        Me.Separator31.Name = "Separator31"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'uxPageWidth
        '
        Me.uxPageWidth.BorderStyle = Janus.Windows.UI.BorderStyle.FixedSingle
        Me.uxPageWidth.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UIComboBoxItem1.FormatStyle.Alpha = 0
        UIComboBoxItem1.Text = "8.5"""
        UIComboBoxItem1.Value = CType(850, Short)
        UIComboBoxItem2.FormatStyle.Alpha = 0
        UIComboBoxItem2.Text = "11"""
        UIComboBoxItem2.Value = CType(1100, Short)
        UIComboBoxItem3.FormatStyle.Alpha = 0
        UIComboBoxItem3.Text = "14"""
        UIComboBoxItem3.Value = CType(1400, Short)
        UIComboBoxItem4.FormatStyle.Alpha = 0
        UIComboBoxItem4.Text = "17"""
        UIComboBoxItem4.Value = CType(1700, Short)
        Me.uxPageWidth.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem1, UIComboBoxItem2, UIComboBoxItem3, UIComboBoxItem4})
        Me.uxPageWidth.Location = New System.Drawing.Point(69, 3)
        Me.uxPageWidth.Name = "uxPageWidth"
        Me.uxPageWidth.SelectedIndex = 0
        Me.uxPageWidth.SelectedValue = CType(850, Short)
        Me.uxPageWidth.Size = New System.Drawing.Size(50, 20)
        Me.uxPageWidth.TabIndex = 10
        Me.uxPageWidth.Text = "8.5"""
        Me.uxPageWidth.UseThemes = False
        '
        'TopRebar27
        '
        Me.TopRebar27.CommandManager = Nothing
        Me.TopRebar27.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar27.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar27.Name = "TopRebar27"
        Me.TopRebar27.TabIndex = 0
        '
        'LeftRebar27
        '
        Me.LeftRebar27.CommandManager = Nothing
        Me.LeftRebar27.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar27.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar27.Name = "LeftRebar27"
        Me.LeftRebar27.TabIndex = 0
        '
        'RightRebar27
        '
        Me.RightRebar27.CommandManager = Nothing
        Me.RightRebar27.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar27.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar27.Name = "RightRebar27"
        Me.RightRebar27.TabIndex = 0
        '
        'TopRebar26
        '
        Me.TopRebar26.CommandManager = Nothing
        Me.TopRebar26.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar26.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar26.Name = "TopRebar26"
        Me.TopRebar26.TabIndex = 0
        '
        'LeftRebar26
        '
        Me.LeftRebar26.CommandManager = Nothing
        Me.LeftRebar26.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar26.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar26.Name = "LeftRebar26"
        Me.LeftRebar26.TabIndex = 0
        '
        'RightRebar26
        '
        Me.RightRebar26.CommandManager = Nothing
        Me.RightRebar26.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar26.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar26.Name = "RightRebar26"
        Me.RightRebar26.TabIndex = 0
        '
        'TopRebar25
        '
        Me.TopRebar25.CommandManager = Nothing
        Me.TopRebar25.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar25.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar25.Name = "TopRebar25"
        Me.TopRebar25.TabIndex = 0
        '
        'LeftRebar25
        '
        Me.LeftRebar25.CommandManager = Nothing
        Me.LeftRebar25.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar25.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar25.Name = "LeftRebar25"
        Me.LeftRebar25.TabIndex = 0
        '
        'RightRebar25
        '
        Me.RightRebar25.CommandManager = Nothing
        Me.RightRebar25.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar25.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar25.Name = "RightRebar25"
        Me.RightRebar25.TabIndex = 0
        '
        'TopRebar24
        '
        Me.TopRebar24.CommandManager = Nothing
        Me.TopRebar24.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar24.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar24.Name = "TopRebar24"
        Me.TopRebar24.TabIndex = 0
        '
        'LeftRebar24
        '
        Me.LeftRebar24.CommandManager = Nothing
        Me.LeftRebar24.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar24.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar24.Name = "LeftRebar24"
        Me.LeftRebar24.TabIndex = 0
        '
        'RightRebar24
        '
        Me.RightRebar24.CommandManager = Nothing
        Me.RightRebar24.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar24.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar24.Name = "RightRebar24"
        Me.RightRebar24.TabIndex = 0
        '
        'TopRebar23
        '
        Me.TopRebar23.CommandManager = Nothing
        Me.TopRebar23.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar23.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar23.Name = "TopRebar23"
        Me.TopRebar23.TabIndex = 0
        '
        'LeftRebar23
        '
        Me.LeftRebar23.CommandManager = Nothing
        Me.LeftRebar23.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar23.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar23.Name = "LeftRebar23"
        Me.LeftRebar23.TabIndex = 0
        '
        'RightRebar23
        '
        Me.RightRebar23.CommandManager = Nothing
        Me.RightRebar23.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar23.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar23.Name = "RightRebar23"
        Me.RightRebar23.TabIndex = 0
        '
        'TopRebar22
        '
        Me.TopRebar22.CommandManager = Nothing
        Me.TopRebar22.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar22.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar22.Name = "TopRebar22"
        Me.TopRebar22.TabIndex = 0
        '
        'LeftRebar22
        '
        Me.LeftRebar22.CommandManager = Nothing
        Me.LeftRebar22.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar22.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar22.Name = "LeftRebar22"
        Me.LeftRebar22.TabIndex = 0
        '
        'RightRebar22
        '
        Me.RightRebar22.CommandManager = Nothing
        Me.RightRebar22.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar22.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar22.Name = "RightRebar22"
        Me.RightRebar22.TabIndex = 0
        '
        'TopRebar21
        '
        Me.TopRebar21.CommandManager = Nothing
        Me.TopRebar21.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar21.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar21.Name = "TopRebar21"
        Me.TopRebar21.TabIndex = 0
        '
        'LeftRebar21
        '
        Me.LeftRebar21.CommandManager = Nothing
        Me.LeftRebar21.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar21.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar21.Name = "LeftRebar21"
        Me.LeftRebar21.TabIndex = 0
        '
        'RightRebar21
        '
        Me.RightRebar21.CommandManager = Nothing
        Me.RightRebar21.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar21.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar21.Name = "RightRebar21"
        Me.RightRebar21.TabIndex = 0
        '
        'TopRebar20
        '
        Me.TopRebar20.CommandManager = Nothing
        Me.TopRebar20.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar20.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar20.Name = "TopRebar20"
        Me.TopRebar20.TabIndex = 0
        '
        'LeftRebar20
        '
        Me.LeftRebar20.CommandManager = Nothing
        Me.LeftRebar20.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar20.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar20.Name = "LeftRebar20"
        Me.LeftRebar20.TabIndex = 0
        '
        'RightRebar20
        '
        Me.RightRebar20.CommandManager = Nothing
        Me.RightRebar20.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar20.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar20.Name = "RightRebar20"
        Me.RightRebar20.TabIndex = 0
        '
        'TopRebar19
        '
        Me.TopRebar19.CommandManager = Nothing
        Me.TopRebar19.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar19.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar19.Name = "TopRebar19"
        Me.TopRebar19.TabIndex = 0
        '
        'LeftRebar19
        '
        Me.LeftRebar19.CommandManager = Nothing
        Me.LeftRebar19.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar19.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar19.Name = "LeftRebar19"
        Me.LeftRebar19.TabIndex = 0
        '
        'RightRebar19
        '
        Me.RightRebar19.CommandManager = Nothing
        Me.RightRebar19.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar19.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar19.Name = "RightRebar19"
        Me.RightRebar19.TabIndex = 0
        '
        'TopRebar18
        '
        Me.TopRebar18.CommandManager = Nothing
        Me.TopRebar18.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar18.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar18.Name = "TopRebar18"
        Me.TopRebar18.TabIndex = 0
        '
        'LeftRebar18
        '
        Me.LeftRebar18.CommandManager = Nothing
        Me.LeftRebar18.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar18.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar18.Name = "LeftRebar18"
        Me.LeftRebar18.TabIndex = 0
        '
        'RightRebar18
        '
        Me.RightRebar18.CommandManager = Nothing
        Me.RightRebar18.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar18.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar18.Name = "RightRebar18"
        Me.RightRebar18.TabIndex = 0
        '
        'TopRebar17
        '
        Me.TopRebar17.CommandManager = Nothing
        Me.TopRebar17.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar17.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar17.Name = "TopRebar17"
        Me.TopRebar17.TabIndex = 0
        '
        'LeftRebar17
        '
        Me.LeftRebar17.CommandManager = Nothing
        Me.LeftRebar17.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar17.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar17.Name = "LeftRebar17"
        Me.LeftRebar17.TabIndex = 0
        '
        'RightRebar17
        '
        Me.RightRebar17.CommandManager = Nothing
        Me.RightRebar17.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar17.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar17.Name = "RightRebar17"
        Me.RightRebar17.TabIndex = 0
        '
        'TopRebar16
        '
        Me.TopRebar16.CommandManager = Nothing
        Me.TopRebar16.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar16.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar16.Name = "TopRebar16"
        Me.TopRebar16.TabIndex = 0
        '
        'LeftRebar16
        '
        Me.LeftRebar16.CommandManager = Nothing
        Me.LeftRebar16.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar16.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar16.Name = "LeftRebar16"
        Me.LeftRebar16.TabIndex = 0
        '
        'RightRebar16
        '
        Me.RightRebar16.CommandManager = Nothing
        Me.RightRebar16.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar16.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar16.Name = "RightRebar16"
        Me.RightRebar16.TabIndex = 0
        '
        'TopRebar15
        '
        Me.TopRebar15.CommandManager = Nothing
        Me.TopRebar15.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar15.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar15.Name = "TopRebar15"
        Me.TopRebar15.TabIndex = 0
        '
        'LeftRebar15
        '
        Me.LeftRebar15.CommandManager = Nothing
        Me.LeftRebar15.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar15.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar15.Name = "LeftRebar15"
        Me.LeftRebar15.TabIndex = 0
        '
        'RightRebar15
        '
        Me.RightRebar15.CommandManager = Nothing
        Me.RightRebar15.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar15.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar15.Name = "RightRebar15"
        Me.RightRebar15.TabIndex = 0
        '
        'TopRebar14
        '
        Me.TopRebar14.CommandManager = Nothing
        Me.TopRebar14.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar14.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar14.Name = "TopRebar14"
        Me.TopRebar14.TabIndex = 0
        '
        'LeftRebar14
        '
        Me.LeftRebar14.CommandManager = Nothing
        Me.LeftRebar14.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar14.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar14.Name = "LeftRebar14"
        Me.LeftRebar14.TabIndex = 0
        '
        'RightRebar14
        '
        Me.RightRebar14.CommandManager = Nothing
        Me.RightRebar14.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar14.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar14.Name = "RightRebar14"
        Me.RightRebar14.TabIndex = 0
        '
        'TopRebar13
        '
        Me.TopRebar13.CommandManager = Nothing
        Me.TopRebar13.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar13.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar13.Name = "TopRebar13"
        Me.TopRebar13.TabIndex = 0
        '
        'LeftRebar13
        '
        Me.LeftRebar13.CommandManager = Nothing
        Me.LeftRebar13.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar13.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar13.Name = "LeftRebar13"
        Me.LeftRebar13.TabIndex = 0
        '
        'RightRebar13
        '
        Me.RightRebar13.CommandManager = Nothing
        Me.RightRebar13.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar13.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar13.Name = "RightRebar13"
        Me.RightRebar13.TabIndex = 0
        '
        'TopRebar12
        '
        Me.TopRebar12.CommandManager = Nothing
        Me.TopRebar12.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar12.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar12.Name = "TopRebar12"
        Me.TopRebar12.TabIndex = 0
        '
        'LeftRebar12
        '
        Me.LeftRebar12.CommandManager = Nothing
        Me.LeftRebar12.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar12.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar12.Name = "LeftRebar12"
        Me.LeftRebar12.TabIndex = 0
        '
        'RightRebar12
        '
        Me.RightRebar12.CommandManager = Nothing
        Me.RightRebar12.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar12.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar12.Name = "RightRebar12"
        Me.RightRebar12.TabIndex = 0
        '
        'TopRebar11
        '
        Me.TopRebar11.CommandManager = Nothing
        Me.TopRebar11.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar11.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar11.Name = "TopRebar11"
        Me.TopRebar11.TabIndex = 0
        '
        'LeftRebar11
        '
        Me.LeftRebar11.CommandManager = Nothing
        Me.LeftRebar11.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar11.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar11.Name = "LeftRebar11"
        Me.LeftRebar11.TabIndex = 0
        '
        'RightRebar11
        '
        Me.RightRebar11.CommandManager = Nothing
        Me.RightRebar11.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar11.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar11.Name = "RightRebar11"
        Me.RightRebar11.TabIndex = 0
        '
        'TopRebar10
        '
        Me.TopRebar10.CommandManager = Nothing
        Me.TopRebar10.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar10.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar10.Name = "TopRebar10"
        Me.TopRebar10.TabIndex = 0
        '
        'LeftRebar10
        '
        Me.LeftRebar10.CommandManager = Nothing
        Me.LeftRebar10.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar10.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar10.Name = "LeftRebar10"
        Me.LeftRebar10.TabIndex = 0
        '
        'RightRebar10
        '
        Me.RightRebar10.CommandManager = Nothing
        Me.RightRebar10.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar10.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar10.Name = "RightRebar10"
        Me.RightRebar10.TabIndex = 0
        '
        'TopRebar9
        '
        Me.TopRebar9.CommandManager = Nothing
        Me.TopRebar9.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar9.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar9.Name = "TopRebar9"
        Me.TopRebar9.TabIndex = 0
        '
        'LeftRebar9
        '
        Me.LeftRebar9.CommandManager = Nothing
        Me.LeftRebar9.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar9.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar9.Name = "LeftRebar9"
        Me.LeftRebar9.TabIndex = 0
        '
        'RightRebar9
        '
        Me.RightRebar9.CommandManager = Nothing
        Me.RightRebar9.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar9.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar9.Name = "RightRebar9"
        Me.RightRebar9.TabIndex = 0
        '
        'TopRebar8
        '
        Me.TopRebar8.CommandManager = Nothing
        Me.TopRebar8.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar8.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar8.Name = "TopRebar8"
        Me.TopRebar8.TabIndex = 0
        '
        'LeftRebar8
        '
        Me.LeftRebar8.CommandManager = Nothing
        Me.LeftRebar8.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar8.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar8.Name = "LeftRebar8"
        Me.LeftRebar8.TabIndex = 0
        '
        'RightRebar8
        '
        Me.RightRebar8.CommandManager = Nothing
        Me.RightRebar8.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar8.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar8.Name = "RightRebar8"
        Me.RightRebar8.TabIndex = 0
        '
        'TopRebar7
        '
        Me.TopRebar7.CommandManager = Nothing
        Me.TopRebar7.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar7.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar7.Name = "TopRebar7"
        Me.TopRebar7.TabIndex = 0
        '
        'LeftRebar7
        '
        Me.LeftRebar7.CommandManager = Nothing
        Me.LeftRebar7.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar7.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar7.Name = "LeftRebar7"
        Me.LeftRebar7.TabIndex = 0
        '
        'RightRebar7
        '
        Me.RightRebar7.CommandManager = Nothing
        Me.RightRebar7.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar7.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar7.Name = "RightRebar7"
        Me.RightRebar7.TabIndex = 0
        '
        'TopRebar6
        '
        Me.TopRebar6.CommandManager = Nothing
        Me.TopRebar6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar6.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar6.Name = "TopRebar6"
        Me.TopRebar6.TabIndex = 0
        '
        'LeftRebar6
        '
        Me.LeftRebar6.CommandManager = Nothing
        Me.LeftRebar6.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar6.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar6.Name = "LeftRebar6"
        Me.LeftRebar6.TabIndex = 0
        '
        'RightRebar6
        '
        Me.RightRebar6.CommandManager = Nothing
        Me.RightRebar6.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar6.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar6.Name = "RightRebar6"
        Me.RightRebar6.TabIndex = 0
        '
        'TopRebar5
        '
        Me.TopRebar5.CommandManager = Nothing
        Me.TopRebar5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar5.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar5.Name = "TopRebar5"
        Me.TopRebar5.TabIndex = 0
        '
        'LeftRebar5
        '
        Me.LeftRebar5.CommandManager = Nothing
        Me.LeftRebar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar5.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar5.Name = "LeftRebar5"
        Me.LeftRebar5.TabIndex = 0
        '
        'RightRebar5
        '
        Me.RightRebar5.CommandManager = Nothing
        Me.RightRebar5.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar5.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar5.Name = "RightRebar5"
        Me.RightRebar5.TabIndex = 0
        '
        'TopRebar4
        '
        Me.TopRebar4.CommandManager = Nothing
        Me.TopRebar4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar4.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar4.Name = "TopRebar4"
        Me.TopRebar4.TabIndex = 0
        '
        'LeftRebar4
        '
        Me.LeftRebar4.CommandManager = Nothing
        Me.LeftRebar4.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar4.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar4.Name = "LeftRebar4"
        Me.LeftRebar4.TabIndex = 0
        '
        'RightRebar4
        '
        Me.RightRebar4.CommandManager = Nothing
        Me.RightRebar4.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar4.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar4.Name = "RightRebar4"
        Me.RightRebar4.TabIndex = 0
        '
        'TopRebar3
        '
        Me.TopRebar3.CommandManager = Nothing
        Me.TopRebar3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar3.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar3.Name = "TopRebar3"
        Me.TopRebar3.TabIndex = 0
        '
        'LeftRebar3
        '
        Me.LeftRebar3.CommandManager = Nothing
        Me.LeftRebar3.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar3.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar3.Name = "LeftRebar3"
        Me.LeftRebar3.TabIndex = 0
        '
        'RightRebar3
        '
        Me.RightRebar3.CommandManager = Nothing
        Me.RightRebar3.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar3.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar3.Name = "RightRebar3"
        Me.RightRebar3.TabIndex = 0
        '
        'TopRebar2
        '
        Me.TopRebar2.CommandManager = Nothing
        Me.TopRebar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar2.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar2.Name = "TopRebar2"
        Me.TopRebar2.TabIndex = 0
        '
        'LeftRebar2
        '
        Me.LeftRebar2.CommandManager = Nothing
        Me.LeftRebar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar2.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar2.Name = "LeftRebar2"
        Me.LeftRebar2.TabIndex = 0
        '
        'RightRebar2
        '
        Me.RightRebar2.CommandManager = Nothing
        Me.RightRebar2.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar2.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar2.Name = "RightRebar2"
        Me.RightRebar2.TabIndex = 0
        '
        'uxSectionKey
        '
        Me.uxSectionKey.Location = New System.Drawing.Point(108, 12)
        Me.uxSectionKey.Name = "uxSectionKey"
        Me.uxSectionKey.Size = New System.Drawing.Size(208, 20)
        Me.uxSectionKey.TabIndex = 1
        Me.uxSectionKey.Text = ""
        '
        'uxCaption
        '
        Me.uxCaption.Location = New System.Drawing.Point(108, 36)
        Me.uxCaption.Name = "uxCaption"
        Me.uxCaption.Size = New System.Drawing.Size(208, 20)
        Me.uxCaption.TabIndex = 3
        Me.uxCaption.Text = ""
        '
        'uxCategory
        '
        Me.uxCategory.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UIComboBoxItem5.FormatStyle.Alpha = 0
        UIComboBoxItem5.Text = "Custom Sections"
        Me.uxCategory.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem5})
        Me.uxCategory.Location = New System.Drawing.Point(108, 60)
        Me.uxCategory.Name = "uxCategory"
        Me.uxCategory.Size = New System.Drawing.Size(208, 20)
        Me.uxCategory.TabIndex = 5
        '
        'umInsertAutoTextMenu2
        '
        Me.umInsertAutoTextMenu2.Key = "InsertAutoTextMenu"
        Me.umInsertAutoTextMenu2.Name = "umInsertAutoTextMenu2"
        Me.umInsertAutoTextMenu2.Text = "Insert Auto Text"
        '
        'Separator32
        '
        Me.Separator32.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator32.Key = "Separator"
        Me.Separator32.Name = "Separator32"
        '
        'umInsertAutoTextAuto32
        '
        Me.umInsertAutoTextAuto32.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        Me.umInsertAutoTextAuto32.ImageIndex = 11
        Me.umInsertAutoTextAuto32.Key = "InsertAutoTextAuto3"
        Me.umInsertAutoTextAuto32.Name = "umInsertAutoTextAuto32"
        '
        'umInsertAutoTextAuto71
        '
        Me.umInsertAutoTextAuto71.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        Me.umInsertAutoTextAuto71.Key = "InsertAutoTextAuto7"
        Me.umInsertAutoTextAuto71.Name = "umInsertAutoTextAuto71"
        '
        'Separator33
        '
        Me.Separator33.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator33.Key = "Separator"
        Me.Separator33.Name = "Separator33"
        '
        'umInsertAutoTextAuto81
        '
        Me.umInsertAutoTextAuto81.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        Me.umInsertAutoTextAuto81.Key = "InsertAutoTextAuto8"
        Me.umInsertAutoTextAuto81.Name = "umInsertAutoTextAuto81"
        '
        'umInsertAutoTextAuto91
        '
        Me.umInsertAutoTextAuto91.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        Me.umInsertAutoTextAuto91.Key = "InsertAutoTextAuto9"
        Me.umInsertAutoTextAuto91.Name = "umInsertAutoTextAuto91"
        '
        'Separator34
        '
        Me.Separator34.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator34.Key = "Separator"
        Me.Separator34.Name = "Separator34"
        '
        'Separator35
        '
        Me.Separator35.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator35.Key = "Separator"
        Me.Separator35.Name = "Separator35"
        '
        'uxSectionEditor
        '
        Me.uxSectionEditor.ContactID = 0
        Me.uxSectionEditor.DatabasePath = Nothing
        Me.uxSectionEditor.InvoiceID = 0
        Me.uxSectionEditor.Location = New System.Drawing.Point(8, 88)
        Me.uxSectionEditor.Name = "uxSectionEditor"
        Me.uxSectionEditor.ProjectSystemID = 0
        Me.uxSectionEditor.SectionData = New Byte() {176, 4, 1, 0, 14, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 68, 1, 0, 0, 1, _
                0, 1, 0, 1, 0, 1, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 31, _
                0, 1, 0, 1, 0, 0, 0, 0, _
                0, 0, 0, 0, 64, 0, 0, 0, _
                0, 0, 0, 0, 80, 56, 255, 0, _
                0, 0, 0, 0, 0, 144, 1, 0, _
                0, 0, 0, 0, 0, 2, 34, 65, _
                114, 105, 97, 108, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 1, _
                0, 1, 0, 1, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 100, 0, 32, 0, 20, 0, 0, _
                0, 1, 110, 4, 1, 220, 8, 1, _
                74, 13, 1, 184, 17, 1, 38, 22, _
                1, 148, 26, 1, 2, 31, 1, 112, _
                35, 1, 222, 39, 1, 76, 44, 1, _
                186, 48, 1, 40, 53, 1, 150, 57, _
                1, 4, 62, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 65, 0, 114, 0, 105, _
                0, 97, 0, 108, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 228, 4, 0, 0, 1, _
                0, 1, 0, 9, 2, 0, 1, 0, _
                0, 0, 46, 0, 183, 255, 255, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 1, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 1, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 84, _
                1, 0, 0, 48, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 160, _
                5, 160, 5, 160, 5, 160, 5, 0, _
                0, 0, 64, 0, 0, 0, 0, 0, _
                0, 0, 0, 1, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 36, 1, 0, 0, 1, _
                0, 0, 0, 0, 0, 16, 255, 0, _
                0, 0, 0, 0, 0, 144, 1, 0, _
                0, 0, 0, 0, 0, 2, 34, 65, _
                114, 105, 97, 108, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 65, _
                0, 114, 0, 105, 0, 97, 0, 108, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 64, 0, 0, 0, _
                80, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 100, 0, 32, _
                0, 20, 0, 0, 0, 1, 110, 4, _
                1, 220, 8, 1, 74, 13, 1, 184, _
                17, 1, 38, 22, 1, 148, 26, 1, _
                2, 31, 1, 112, 35, 1, 222, 39, _
                1, 76, 44, 1, 186, 48, 1, 40, _
                53, 1, 150, 57, 1, 4, 62, 1, _
                0, 1, 0, 9, 2, 0, 1, 0, _
                0, 0, 46, 0, 183, 255, 255, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 18, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, 91, 0, 78, _
                0, 111, 0, 114, 0, 109, 0, 97, _
                0, 108, 0, 93, 0, 0, 0, 0, _
                0}
        Me.uxSectionEditor.Size = New System.Drawing.Size(956, 492)
        Me.uxSectionEditor.TabIndex = 10
        '
        'uxDelete
        '
        Me.uxDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxDelete.Enabled = False
        Me.uxDelete.Location = New System.Drawing.Point(12, 588)
        Me.uxDelete.Name = "uxDelete"
        Me.uxDelete.TabIndex = 11
        Me.uxDelete.Text = "Delete"
        '
        'DatabaseSectionDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxCancelButton
        Me.ClientSize = New System.Drawing.Size(970, 616)
        Me.Controls.Add(Me.uxDelete)
        Me.Controls.Add(Me.uxSectionEditor)
        Me.Controls.Add(Me.uxCategory)
        Me.Controls.Add(Me.uxCaption)
        Me.Controls.Add(Me.uxSectionKey)
        Me.Controls.Add(Me.uxLabel3)
        Me.Controls.Add(Me.uxLabel2)
        Me.Controls.Add(Me.uxLabel1)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxAcceptButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DatabaseSectionDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Database Section"
        CType(Me.TopRebar27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
