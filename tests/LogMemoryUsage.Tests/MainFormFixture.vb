Imports System.Threading

' Starts the program's default Main form once, on a thread of its own with a message loop, as
' My.MyApplication does, and puts back the saved settings and the list files when the tests end.
Public Class MainFormFixture
    Implements IDisposable

    Private ReadOnly settings As New Dictionary(Of String, String)
    Private ReadOnly listFiles As New Dictionary(Of String, String)
    Public Form As Main

    Public Sub New()
        For Each name In {"basedir", "freq"}
            ' GetSetting answers "" for a missing setting when the default is Nothing.
            Dim saved = GetSetting(APP_NAME, "Settings", name, vbNullChar)
            settings(name) = If(saved = vbNullChar, Nothing, saved)
        Next
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 ' The default instance belongs to the thread that asks for it.
                                 Form = Global.Log_Memory_Usage.My.MyProject.Forms.Main
                                 Form.Show()
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
        For Each path In OnUi(Function() {Form.chkFile1, Form.chkFile2})
            listFiles(path) = If(File.Exists(path), File.ReadAllText(path), Nothing)
        Next
    End Sub

    Public Sub OnUi(ByVal action As Action)
        Form.Invoke(action)
    End Sub

    Public Function OnUi(Of T)(ByVal func As Func(Of T)) As T
        Return CType(Form.Invoke(func), T)
    End Function

    ' Answers the modal dialogs that the next action on the form opens, in order. Each answer is
    ' the caption of the button to click, optionally "caption|text" to type text in the dialog's
    ' TextBox first. The dialogs' titles are added to the returned list as they are answered.
    Public Function AnswerDialogs(ByVal ParamArray answers() As String) As List(Of String)
        Dim titles As New List(Of String)
        Dim pending As New Queue(Of String)(answers)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   If d Is Form OrElse Not d.Visible Then Continue For
                                   Dim parts = pending.Peek().Split("|"c)
                                   Dim b = FindControls(Of Button)(d).FirstOrDefault(Function(x) x.Text.Replace("&", "") = parts(0))
                                   If b Is Nothing Then Continue For
                                   If parts.Length > 1 Then FindControls(Of TextBox)(d).First().Text = parts(1)
                                   titles.Add(d.Text)
                                   pending.Dequeue()
                                   If pending.Count = 0 Then t.Stop()
                                   b.PerformClick()
                                   Return
                               Next
                           End Sub
        t.Start()
        Return titles
    End Function

    Private Shared Iterator Function FindControls(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then Yield CType(c, T)
            For Each inner In FindControls(Of T)(c)
                Yield inner
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each s In settings
            If s.Value Is Nothing Then
                DeleteSetting(APP_NAME, "Settings", s.Key)
            Else
                SaveSetting(APP_NAME, "Settings", s.Key, s.Value)
            End If
        Next
        For Each f In listFiles
            If f.Value Is Nothing Then File.Delete(f.Key) Else File.WriteAllText(f.Key, f.Value)
        Next
    End Sub

End Class

<CollectionDefinition("Main form")>
Public Class MainFormCollection
    Implements ICollectionFixture(Of MainFormFixture)
End Class
