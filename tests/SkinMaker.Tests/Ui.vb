Imports System.Reflection

Namespace SkinMaker.Tests
''' <summary>
''' Runs a test body on a thread of its own, where the program's default form instances (SkinSetting,
''' frmPreview ...) are new, in an empty work folder; answers the modal dialogs that open, in order,
''' as a user would.
''' </summary>
Public Module Ui
    Private answers As New Queue(Of Action(Of Form))
    Private answered As New List(Of Form)
    Private unexpected As String
    Private failed As Exception
    ''' <summary>The text of every message box and the type of every other dialog, as they opened.</summary>
    Public Seen As New List(Of String)

    ''' <summary>Runs body in folder (a new one when none is given) and returns the folder.</summary>
    Public Function Run(ByVal body As Action, Optional ByVal folder As String = Nothing) As String
        If folder Is Nothing Then folder = IO.Path.Combine(IO.Path.GetTempPath(), "skintest-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        answers.Clear() : answered.Clear() : Seen.Clear() : unexpected = Nothing : failed = Nothing
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Dim tmr As New Timer With {.Interval = 50}
                                          AddHandler tmr.Tick, AddressOf AnswerNext
                                          tmr.Start()
                                          Try
                                              body()
                                              Assert.Null(unexpected)
                                              Assert.Equal(0, answers.Count)
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                          ' A failure inside a dialog comes first: it explains the rest.
                                          If failed IsNot Nothing Then failure = failed
                                          tmr.Stop()
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                              f.Dispose()
                                          Next
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(TimeSpan.FromMinutes(2)), "the test did not end")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Return folder
    End Function

    ''' <summary>The next modal dialog is closed with this result (a message box's button).</summary>
    Public Sub Answer(ByVal result As DialogResult)
        answers.Enqueue(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>The next modal dialog, of type T, is handled by this action.</summary>
    Public Sub Answer(Of T As Form)(ByVal handle As Action(Of T))
        answers.Enqueue(Sub(f) handle(DirectCast(f, T)))
    End Sub

    Private Sub AnswerNext(ByVal sender As Object, ByVal e As EventArgs)
        Dim modal As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If modal Is Nothing OrElse answered.Contains(modal) Then Exit Sub
        answered.Add(modal)
        Dim text As FieldInfo = modal.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Seen.Add(If(text Is Nothing, modal.GetType().Name, CStr(text.GetValue(modal))))
        If answers.Count = 0 Then
            unexpected = Seen.Last()
            modal.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        Dim handle As Action(Of Form) = answers.Dequeue()
        Steps(modal, Sub() handle(modal))
    End Sub

    ''' <summary>
    ''' Runs the steps in the dialog one after another, as separate clicks: each after the dialog has
    ''' handled the one before, and after this Tick, so that dialogs a step opens are answered.
    ''' </summary>
    Public Sub Steps(ByVal dialog As Form, ByVal ParamArray actions() As Action)
        If actions.Length = 0 Then Exit Sub
        dialog.BeginInvoke(New MethodInvoker(Sub()
                                                 Try
                                                     actions(0)()
                                                 Catch ex As Exception
                                                     If failed Is Nothing Then failed = ex
                                                     dialog.DialogResult = DialogResult.Cancel
                                                     Exit Sub
                                                 End Try
                                                 Steps(dialog, actions.Skip(1).ToArray())
                                             End Sub))
    End Sub

    ''' <summary>Raises one of the control's events through its On... method, as Windows Forms does.</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        Dim t As Type = target.GetType()
        Do While t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) Is Nothing
            t = t.BaseType
        Loop
        t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Invoke(target, {args})
    End Sub

    ''' <summary>Drops the files on the control, as the user drops them from a file manager.</summary>
    Public Sub Drop(ByVal target As Control, ByVal ParamArray paths() As String)
        Raise(target, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>
    ''' Starts SkinSetting on a Work.dat that holds these images (20 x 40 pixels of teal), as the
    ''' image dialog saves them.
    ''' </summary>
    Public Sub StartWith(ByVal ParamArray images() As String)
        Dim table As New Hashtable
        For Each name As String In images
            Dim bmp As New Bitmap(20, 40)
            Graphics.FromImage(bmp).Clear(Color.Teal)
            table.Add(name, New AllObject With {.Obj = bmp, .Id = name, .AliasName = name, .Name = name})
        Next
        Call New AllObject().AllObjectSave("Work", table, True, True)
        SkinSetting.Show()
    End Sub

    ''' <summary>Adds a layer through the add button and the name dialog, and selects it.</summary>
    Public Sub AddLayer(ByVal name As String)
        AnswerName(name)
        SkinSetting.btnAddLayer.PerformClick()
        SkinSetting.lstLayer.SelectedItem = name
    End Sub

    ''' <summary>The common dialog (colour, font ...) that this modal form belongs to.</summary>
    Public Function DialogOf(Of T As CommonDialog)(ByVal modal As Form) As T
        Return DirectCast(modal.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(modal), T)
    End Function

    ''' <summary>Names the next thing in the name dialog.</summary>
    Public Sub AnswerName(ByVal name As String)
        Answer(Of frmName)(Sub(f)
                               f.txtLayerName.Text = name
                               f.OK_Button.PerformClick()
                           End Sub)
    End Sub

    ''' <summary>Lets the program's timers run for a while.</summary>
    Public Sub Wait(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Clicks the control as the user does (a check box toggles).</summary>
    Public Sub Click(ByVal target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes Work.xml with these definitions and no layer, as ファイル > 設定保存 writes it.
    ''' </summary>
    Public Sub WriteWork(ByVal base As SkinBase, ByVal animations() As SkinAnimation, ByVal digitals() As SkinDigital, ByVal texts() As SkinText, ByVal randoms() As SkinRandom)
        Dim work As New Skin With {.Base = base, .Skins = {}, .Animation = animations, .Digital = digitals, .Text = texts, .Random = randoms}
        work.SettingWrite("Work.xml")
    End Sub

    ''' <summary>Raises the owner-drawn list's DrawItem for one row, on a white bitmap.</summary>
    Public Function DrawRow(ByVal list As ListBox, ByVal index As Integer) As Bitmap
        Dim bmp As New Bitmap(list.Width, list.ItemHeight)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Dim args As New DrawItemEventArgs(g, list.Font, New Rectangle(0, 0, bmp.Width, bmp.Height), index, DrawItemState.None, Color.Black, Color.White)
            Raise(list, "OnDrawItem", args)
        End Using
        Return bmp
    End Function

    ''' <summary>Writes a small PNG of one colour and returns its full path.</summary>
    Public Function MakePng(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color) As String
        Dim bmp As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(colour)
        End Using
        Dim path As String = IO.Path.Combine(Environment.CurrentDirectory, name & ".png")
        bmp.Save(path, Imaging.ImageFormat.Png)
        bmp.Dispose()
        Return path
    End Function
End Module
End Namespace
