Option Compare Text

Partial Public Class frmWordSeeker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents treeviewResults As System.Windows.Forms.TreeView
    Friend WithEvents GdCanvas1 As GDCanvas
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtWord = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblTime = New System.Windows.Forms.Label
        Me.btnLog = New System.Windows.Forms.Button
        Me.treeviewResults = New System.Windows.Forms.TreeView
        Me.GdCanvas1 = New GDCanvas
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Word:"
        '
        'txtWord
        '
        Me.txtWord.Location = New System.Drawing.Point(52, 10)
        Me.txtWord.Name = "txtWord"
        Me.txtWord.Size = New System.Drawing.Size(196, 21)
        Me.txtWord.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(256, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 24)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search"
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(340, 12)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(200, 20)
        Me.lblTime.TabIndex = 3
        '
        'btnLog
        '
        Me.btnLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLog.Location = New System.Drawing.Point(636, 8)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(116, 24)
        Me.btnLog.TabIndex = 4
        Me.btnLog.Text = "Application Log"
        '
        'treeviewResults
        '
        Me.treeviewResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.treeviewResults.HideSelection = False
        Me.treeviewResults.Location = New System.Drawing.Point(8, 40)
        Me.treeviewResults.Name = "treeviewResults"
        Me.treeviewResults.Size = New System.Drawing.Size(240, 492)
        Me.treeviewResults.TabIndex = 5
        '
        'GdCanvas1
        '
        Me.GdCanvas1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GdCanvas1.Location = New System.Drawing.Point(256, 40)
        Me.GdCanvas1.Name = "GdCanvas1"
        Me.GdCanvas1.Size = New System.Drawing.Size(496, 492)
        Me.GdCanvas1.TabIndex = 6
        '
        'frmWordSeeker
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(760, 540)
        Me.Controls.Add(Me.GdCanvas1)
        Me.Controls.Add(Me.treeviewResults)
        Me.Controls.Add(Me.btnLog)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtWord)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmWordSeeker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bible Speed Searcher"
        Me.ResumeLayout(False)

    End Sub

End Class
