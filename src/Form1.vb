''' <summary>
''' Lets the user place Button1 and four controls made in code (a text box, label, progress bar and
''' combo box) on tab pages, drag them with the mouse, inspect any of them in PropertyGrid1 by
''' clicking it, and keep their positions between runs. Toolstrip items add a control to the first
''' tab page at a fixed point, while Form1_Load re-adds any control that has a saved position to the
''' second tab page. A drag runs as MouseDown, then MouseMove, then MouseUp on one control, and all
''' controls share the form's drag fields. Button2_Click writes positions with SaveSetting and
''' Form1_Load reads them back with GetSetting under the same key pairs.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Drag state is shared by every movable control. dragging marks a pressed button, and x1,y1
    ''' hold the grab point in the control's own coordinates. Only one drag can run at a time.
    ''' </summary>
    Dim x1 As Integer
    Dim dragging As Boolean
    Dim y1 As Integer
    ''' <summary>
    ''' Created once with the form and never replaced, so every toolstrip click and the load step
    ''' reuse this same instance; adding it again only gives it a new parent and position.
    ''' </summary>
    Private WithEvents txt1 As New TextBox
    Private WithEvents lbl1 As New Label
    Private WithEvents prg1 As New ProgressBar
    Private WithEvents cob1 As New ComboBox
    ''' <summary>
    ''' Shows the clicked control in PropertyGrid1, where edits apply to the live instance; the
    ''' other click handlers do the same for their own control.
    ''' </summary>
    Private Sub prg1_click() Handles prg1.Click
        Me.PropertyGrid1.SelectedObject = prg1
    End Sub
    Private Sub lbl1_click() Handles lbl1.Click
        Me.PropertyGrid1.SelectedObject = lbl1
    End Sub
    Private Sub txt1_click() Handles txt1.Click
        Me.PropertyGrid1.SelectedObject = txt1
    End Sub
    Private Sub cob1_click() Handles cob1.Click
        Me.PropertyGrid1.SelectedObject = cob1
    End Sub
    ''' <summary>
    ''' Records the grab point relative to Button1 itself, and the move handler measures later
    ''' pointer positions against it. The four mousedown handlers below do the same for their own
    ''' controls.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        dragging = True
        x1 = e.X
        y1 = e.Y
    End Sub
    Private Sub txt1_mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt1.MouseDown
        dragging = True
        x1 = e.X
        y1 = e.Y
    End Sub
    Private Sub lbl1_mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl1.MouseDown
        dragging = True
        x1 = e.X
        y1 = e.Y
    End Sub
    Private Sub prg1_mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles prg1.MouseDown
        dragging = True
        x1 = e.X
        y1 = e.Y
    End Sub
    Private Sub cob1_mousedown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cob1.MouseDown
        dragging = True
        x1 = e.X
        y1 = e.Y
    End Sub
    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        If dragging = True Then

            ' e.X is in the control's own coordinates, so e.X - x1 is how far the pointer has
            ' slipped from the grab point. For example, with Left 100, x1 10 and the pointer now
            ' at e.X 25, Left becomes 115, which puts the grab point back under the pointer.
            Me.Button1.Left = Me.Button1.Left + e.X - x1
            Me.Button1.Top = Me.Button1.Top + e.Y - y1
        End If
    End Sub
    ''' <summary>
    ''' Clears the shared flag. While it stays set, any mouse move over a movable control would
    ''' shift that control.
    ''' </summary>
    Private Sub Button1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseUp
        dragging = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.PropertyGrid1.SelectedObject = Button1
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        ' Controls.Add moves the control from any page it already sits on, and every click resets
        ' the location to this fixed point.
        Me.TabControl1.TabPages(0).Controls.Add(txt1)
        txt1.Location = New Point(140, 140)

    End Sub

    ''' <summary>
    ''' Uses the same offset arithmetic as Button1, here applied to the progress bar.
    ''' </summary>
    Private Sub prg1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles prg1.MouseMove
        If dragging = True Then

            Me.prg1.Left = Me.prg1.Left + e.X - x1
            Me.prg1.Top = Me.prg1.Top + e.Y - y1
        End If
    End Sub

    Private Sub prg1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles prg1.MouseUp
        dragging = False
    End Sub

    Private Sub cob1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cob1.MouseMove
        If dragging = True Then

            Me.cob1.Left = Me.cob1.Left + e.X - x1
            Me.cob1.Top = Me.cob1.Top + e.Y - y1
        End If
    End Sub

    Private Sub cob1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cob1.MouseUp
        dragging = False
    End Sub

   
    Private Sub lbl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl1.MouseMove
        If dragging = True Then

            Me.lbl1.Left = Me.lbl1.Left + e.X - x1
            Me.lbl1.Top = Me.lbl1.Top + e.Y - y1
        End If
    End Sub

    Private Sub lbl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl1.MouseUp
        dragging = False
    End Sub

    Private Sub txt1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt1.MouseMove
        If dragging = True Then

            Me.txt1.Left = Me.txt1.Left + e.X - x1
            Me.txt1.Top = Me.txt1.Top + e.Y - y1
        End If
    End Sub

    ''' <summary>
    ''' Ends a text box drag in the same way the other mouseup handlers end theirs.
    ''' </summary>
    Private Sub txt1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt1.MouseUp
        dragging = False
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A click on a hosted control does not reach its toolstrip item under Mono, so join it here.
        AddHandler ToolStripTextBox1.TextBox.Click, AddressOf ToolStripTextBox1_Click
        AddHandler ToolStripProgressBar1.ProgressBar.Click, AddressOf ToolStripProgressBar1_Click
        AddHandler ToolStripComboBox1.ComboBox.Click, AddressOf ToolStripComboBox1_Click
        ' GetSetting returns an empty string for a missing key, so a control is restored only when
        ' both its X and Y keys exist. And evaluates both sides, so both keys are always read.
        If GetSetting("Harkat", "Setting", "Location") <> "" And GetSetting("Harkat", "Setting2", "Location") <> "" Then
            ' The stored strings are converted implicitly to Integer for the Point, so they must
            ' hold whole numbers, as Button2_Click writes them.
            Button1.Location = New Point(GetSetting("Harkat", "Setting", "Location"), GetSetting("Harkat", "Setting2", "Location"))
        End If
        If GetSetting("Harkat", "Setting3", "Location") <> "" And GetSetting("Harkat", "Setting4", "Location") <> "" Then

            ' Restored controls go on the second tab page, while the toolstrip items place new
            ' ones on the first.
            Me.TabControl1.TabPages(1).Controls.Add(lbl1)
            lbl1.Location = New Point(GetSetting("Harkat", "Setting3", "Location"), GetSetting("Harkat", "Setting4", "Location"))
            ' Text and colour are not saved, so they are set here to match what
            ' ToolStripLabel1_Click gives a new label.
            lbl1.Text = "sample-host.example"
            lbl1.ForeColor = Color.Red

        End If
        If GetSetting("Harkat", "Setting5", "Location") <> "" And GetSetting("Harkat", "Setting6", "Location") <> "" Then
            Me.TabControl1.TabPages(1).Controls.Add(txt1)
            txt1.Location = New Point(GetSetting("Harkat", "Setting5", "Location"), GetSetting("Harkat", "Setting6", "Location"))
        End If

        If GetSetting("Harkat", "Setting7", "Location") <> "" And GetSetting("Harkat", "Setting8", "Location") <> "" Then
            Me.TabControl1.TabPages(1).Controls.Add(prg1)
            prg1.Location = New Point(GetSetting("Harkat", "Setting7", "Location"), GetSetting("Harkat", "Setting8", "Location"))
        End If
        If GetSetting("Harkat", "Setting9", "Location") <> "" And GetSetting("Harkat", "Setting10", "Location") <> "" Then
            Me.TabControl1.TabPages(1).Controls.Add(cob1)
            cob1.Location = New Point(GetSetting("Harkat", "Setting9", "Location"), GetSetting("Harkat", "Setting10", "Location"))
        End If
    End Sub

    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        Me.TabControl1.TabPages(0).Controls.Add(lbl1)
        lbl1.Location = New Point(160, 160)
        lbl1.Text = "sample-host.example"
        lbl1.ForeColor = Color.Red
         
    End Sub

    ''' <summary>
    ''' Besides its own Handles clause, this also runs through the handler that Form1_Load attaches
    ''' to the hosted ProgressBar.
    ''' </summary>
    Private Sub ToolStripProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripProgressBar1.Click
        Me.TabControl1.TabPages(0).Controls.Add(prg1)
        prg1.Location = New Point(180, 180)

    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click
        Me.TabControl1.TabPages(0).Controls.Add(cob1)
        cob1.Location = New Point(200, 200)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Key pairs are Setting/Setting2 for Button1, 3/4 for the label, 5/6 for the text box, 7/8
        ' for the progress bar and 9/10 for the combo box. Form1_Load reads the same pairs. A
        ' control never added has no parent and is not written, so nothing restores it.
        SaveSetting("Harkat", "Setting", "Location", Button1.Location.X)
        ' Button1 is written without a parent check, so its pair exists after the first save and
        ' Form1_Load then always moves it.
        SaveSetting("Harkat", "Setting2", "Location", Button1.Location.Y)

        ' Parent is set only once a toolstrip click or Form1_Load has added the label to a page.
        If lbl1.Parent IsNot Nothing Then
            SaveSetting("Harkat", "Setting3", "Location", lbl1.Location.X)
            SaveSetting("Harkat", "Setting4", "Location", lbl1.Location.Y)
        End If

        If txt1.Parent IsNot Nothing Then
            SaveSetting("Harkat", "Setting5", "Location", txt1.Location.X)
            SaveSetting("Harkat", "Setting6", "Location", txt1.Location.Y)
        End If

        If prg1.Parent IsNot Nothing Then
            SaveSetting("Harkat", "Setting7", "Location", prg1.Location.X)
            SaveSetting("Harkat", "Setting8", "Location", prg1.Location.Y)
        End If

        If cob1.Parent IsNot Nothing Then
            SaveSetting("Harkat", "Setting9", "Location", cob1.Location.X)
            SaveSetting("Harkat", "Setting10", "Location", cob1.Location.Y)
        End If

    End Sub

    ''' <summary>
    ''' The empty body means clicks on the top panel change neither the grid selection nor the drag
    ''' state.
    ''' </summary>
    Private Sub ToolStripContainer1_TopToolStripPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripContainer1.TopToolStripPanel.Click

    End Sub
End Class
