Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test plays in a fresh working folder, as the archive "scores" is relative to it, and
''' clicks the forms as a player would, closing the message boxes that they show.
''' </summary>
Public MustInherit Class GameTest
    Implements IDisposable

    Private ReadOnly oldFolder As String = Environment.CurrentDirectory
    Private ReadOnly games As New List(Of Form1)
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Messages As New List(Of String)

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each game In games
            game.Dispose()
        Next
        Environment.CurrentDirectory = oldFolder
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>Starts the game as the program does, after writing the archive line if one is given.</summary>
    Protected Function StartGame(Optional archiveLine As String = Nothing) As Form1
        If archiveLine IsNot Nothing Then File.WriteAllText("scores", archiveLine & vbCrLf)
        Dim game As New Form1
        games.Add(game)
        game.Show()
        Return game
    End Function

    Protected Shared Function Archive() As String
        Return File.ReadAllText("scores").TrimEnd()
    End Function

    ''' <summary>Puts a known round on the board: the target and the six numbers.</summary>
    Protected Shared Sub Deal(game As Form1, target As Integer, ParamArray numbers() As Integer)
        SetField(game, "intKeusGetal", target)
        For i = 0 To 5
            SetField(game, "intGetal" & (i + 1), numbers(i))
        Next
    End Sub

    Protected Shared Function Field(owner As Object, name As String) As Object
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    Protected Shared Sub SetField(owner As Object, name As String, value As Object)
        owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(owner, value)
    End Sub

    ''' <summary>Raises a control's Click event, as a mouse click does.</summary>
    Protected Shared Sub Press(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises one tick of a timer, closing the message box that it may show.</summary>
    Protected Sub Tick(timer As Timer)
        Answering(Sub() GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(timer, {EventArgs.Empty}), Nothing)
    End Sub

    ''' <summary>
    ''' Clicks one control after another. Each message box is read into Messages and closed.
    ''' </summary>
    Protected Sub Click(ParamArray controls() As Control)
        ClickThrough(Nothing, controls)
    End Sub

    ''' <summary>As Click, handing each other dialog to onDialog, which must close it.</summary>
    Protected Sub ClickThrough(onDialog As Action(Of Form), ParamArray controls() As Control)
        Answering(Sub() Array.ForEach(controls, AddressOf Press), onDialog)
    End Sub

    Private Sub Answering(play As Action, onDialog As Action(Of Form))
        Using closer As New Timer With {.Interval = 20}
            AddHandler closer.Tick,
                Sub()
                    For Each open In Application.OpenForms.Cast(Of Form).ToList()
                        If open.GetType().Name = "MessageBoxForm" Then
                            Messages.Add(CStr(Field(open, "msgbox_text")))
                            open.Close()
                        ElseIf open.Visible AndAlso Not TypeOf open Is Form1 AndAlso onDialog IsNot Nothing Then
                            onDialog(open)
                        End If
                    Next
                End Sub
            closer.Start()
            play()
        End Using
    End Sub
End Class
