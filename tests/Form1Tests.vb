Imports System.Reflection

''' <summary>
''' Drives the real Form1 as a user would: toolstrip and button clicks, and the mouse events that a
''' pointer raises. test.runsettings gives the run its own HOME, so the saved layout here is the
''' tests' own.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Calls a protected On* method by reflection because the tests can't reach it directly. Invoke
    ''' dispatches virtually, so the form's overrides and its attached handlers run just as they
    ''' would for a real click or pointer event.
    ''' </summary>
    Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {e})
    End Sub

    ''' <summary>
    ''' Left button, one click, no wheel delta; x and y are relative to the control the event is
    ''' raised on.
    ''' </summary>
    Private Shared Function Mouse(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    Private Shared Function Started() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    Private Shared Sub ForgetSaved()
        ' Checks that Personal resolves under the run's own HOME before anything is deleted, so a
        ' real user's saved layout is never cleared. Testing the Location key first keeps
        ' DeleteSetting from being called on a section that doesn't exist.
        Assert.EndsWith("harkat-test-home", Environment.GetFolderPath(Environment.SpecialFolder.Personal))
        If GetSetting("Harkat", "Setting", "Location") <> "" Then DeleteSetting("Harkat")
    End Sub

    ''' <summary>
    ''' Single throws if the page holds none or more than one control of that type, so each call
    ''' also asserts that exactly one was added.
    ''' </summary>
    Private Shared Function Added(Of T As Control)(ByVal form As Form1, ByVal page As Integer) As T
        Return form.TabControl1.TabPages(page).Controls.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' Returns Button1 followed by the four added controls in click order, so index 1 is the Label,
    ''' 2 the TextBox, 3 the ProgressBar and 4 the ComboBox.
    ''' </summary>
    Private Shared Function AddAll(ByVal form As Form1) As Control()
        form.ToolStripLabel1.PerformClick()
        Raise(form.ToolStripTextBox1.TextBox, "OnClick", EventArgs.Empty)
        Raise(form.ToolStripProgressBar1.ProgressBar, "OnClick", EventArgs.Empty)
        Raise(form.ToolStripComboBox1.ComboBox, "OnClick", EventArgs.Empty)
        Return New Control() {form.Button1, Added(Of Label)(form, 0), Added(Of TextBox)(form, 0), Added(Of ProgressBar)(form, 0), Added(Of ComboBox)(form, 0)}
    End Function

    <Fact>
    Public Sub StartShowsTheDesignTabWithTheButtonInTheGrid()
        ' With nothing saved, the start shows the default layout, and the second tab must be
        ' empty.
        ForgetSaved()
        Using form = Started()
            Assert.Equal(2, form.TabControl1.TabPages.Count)
            Dim design = form.TabControl1.TabPages(0).Controls
            Assert.True(design.Contains(form.ToolStrip1) And design.Contains(form.Button1) And design.Contains(form.PropertyGrid1) And design.Contains(form.Button2))
            Assert.Same(form.Button1, form.PropertyGrid1.SelectedObject)
            Assert.Empty(form.TabControl1.TabPages(1).Controls)
        End Using
    End Sub

    <Fact>
    Public Sub ToolstripLabelAddsTheRedLabel()
        Using form = Started()
            form.ToolStripLabel1.PerformClick()
            Dim label = Added(Of Label)(form, 0)
            Assert.Equal(New Point(160, 160), label.Location)
            Assert.Equal("sample-host.example", label.Text)
            Assert.Equal(Color.Red, label.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub ClicksOnTheHostedToolstripControlsAddTheirControls()
        Using form = Started()
            Dim controls = AddAll(form)
            ' Each kind of control lands at its own fixed place: the TextBox at 140, the
            ' ProgressBar at 180 and the ComboBox at 200.
            Assert.Equal(New Point(140, 140), controls(2).Location)
            Assert.Equal(New Point(180, 180), controls(3).Location)
            Assert.Equal(New Point(200, 200), controls(4).Location)
        End Using
    End Sub

    <Fact>
    Public Sub DraggedControlsFollowThePointerUntilReleased()
        Using form = Started()
            For Each control In AddAll(form)
                Dim start = control.Location
                ' Press at (5,4) and move to (35,24) shifts the control by (30,20), so a Label at
                ' (160,160) ends at (190,180). The move after release must change nothing.
                Raise(control, "OnMouseDown", Mouse(5, 4))
                Raise(control, "OnMouseMove", Mouse(35, 24))
                Raise(control, "OnMouseUp", Mouse(5, 4))
                Raise(control, "OnMouseMove", Mouse(50, 50))
                Assert.Equal(New Point(start.X + 30, start.Y + 20), control.Location)
            Next
            ' A second label click still leaves one Label on the page, back at (160,160), whatever
            ' the first was dragged to.
            form.ToolStripLabel1.PerformClick()
            Assert.Equal(New Point(160, 160), Added(Of Label)(form, 0).Location)
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAControlShowsItInTheGrid()
        Using form = Started()
            For Each control In AddAll(form)
                ' Clearing first proves that the click itself set the selection.
                form.PropertyGrid1.SelectedObject = Nothing
                Raise(control, "OnClick", EventArgs.Empty)
                Assert.Same(control, form.PropertyGrid1.SelectedObject)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SavedPlacesAreRestoredAtTheNextStart()
        ForgetSaved()
        Using form = Started()
            form.ToolStripLabel1.PerformClick()
            Dim label = Added(Of Label)(form, 0)
            label.Location = New Point(60, 70)
            form.Button1.Location = New Point(33, 44)
            ' Button2 saves the layout; the second start must read it back. Button1 stays on the
            ' first tab, while the restored label alone goes on the second.
            form.Button2.PerformClick()
        End Using
        Using form = Started()
            Assert.Equal(New Point(33, 44), form.Button1.Location)
            Assert.Same(form.TabControl1.TabPages(0), form.Button1.Parent)
            Dim label = Added(Of Label)(form, 1)
            Assert.Equal(New Point(60, 70), label.Location)
            Assert.Equal(Color.Red, label.ForeColor)
            Assert.Single(form.TabControl1.TabPages(1).Controls)
        End Using
    End Sub
End Class
