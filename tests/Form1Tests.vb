Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Hideit_or_Fakeit
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests run one at a time, as the assembly attribute above sets, since each constructor changes
''' the process-wide current directory and every click helper scans the shared
''' Application.OpenForms.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' The only line the Donate test expects to find in IExplore.log.
    ''' </summary>
    Private Const Donate As String = "http://www.example-studio.example/Donate.htm"

    Public Sub New()
        ' Each test works in a folder of its own: the fakes are made below the working directory under Mono
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Sub

    ''' <summary>
    ''' Private fields of a base class are not found through a derived type, so the caller names the
    ''' declaring type, as Click does with FileDialog; an unknown name makes GetField return Nothing
    ''' and GetValue then throws.
    ''' </summary>
    Private Shared Function Field(owner As Object, declaring As Type, name As String) As Object
        Return declaring.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ' Clicks the button and answers the boxes it opens: the file dialog gets the names typed, as full paths since
    ' Mono's dialog opens in the folder it showed last, or is cancelled when there are none; each message box is
    ' noted as "caption: text" and closed
    Private Shared Function Click(form As Form1, button As Button, ParamArray names As String()) As List(Of String)
        Dim boxes As New List(Of String)
        Dim dialog = Function(name As String) Field(form.OpenFileDialog1, GetType(FileDialog), name)
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing inside the modal loops
        ' of the dialog and message boxes that PerformClick opens.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    ' One box is handled per tick: closing it changes the collection being walked,
                    ' and the next tick, 100 ms later, finds any later box.
                    If box.GetType().Name = "MessageBoxForm" Then
                        boxes.Add(box.Text & ": " & CStr(Field(box, box.GetType(), "msgbox_text")))
                        box.Close()
                        Exit For
                    ElseIf box Is dialog("form") AndAlso box.Visible Then
                        If names.Length = 0 Then
                            CType(dialog("cancelButton"), Button).PerformClick()
                        Else
                            ' Each name is made absolute and quoted, and the names are joined with
                            ' spaces so that several can be selected at once.
                            CType(dialog("fileNameComboBox"), ComboBox).Text = String.Join(" ", names.Select(Function(name) """" & Path.GetFullPath(name) & """"))
                            CType(dialog("openSaveButton"), Button).PerformClick()
                        End If
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        form.Show()
        ' The call returns only after the button's handler ends, so every box it opened has been
        ' answered by then.
        button.PerformClick()
        ' The timer is disposed so that it stops and cannot answer boxes from a later Click.
        timer.Dispose()
        Return boxes
    End Function

    <Fact>
    Public Sub ProgramStartsWithItsWindowAndThreeButtons()
        Dim title As String = Nothing, images As New List(Of Object), icon As Object = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Stopped on the first tick, so the window is read once; Main returns when the
                ' window closes.
                timer.Stop()
                Dim window = Application.OpenForms(0)
                title = window.Text
                icon = window.Icon
                ' The cast to Button throws on any other control, so the window must hold only
                ' buttons.
                For Each control As Button In window.Controls
                    images.Add(control.Image)
                Next
                window.Close()
            End Sub
        timer.Start()
        Hideit_or_Fakeit.My.MyApplication.Main(New String() {})
        Assert.Equal("Hideit or Fakeit", title)
        Assert.NotNull(icon)
        Assert.Equal(3, images.Count)
        Assert.DoesNotContain(Nothing, images)
    End Sub

    <Fact>
    Public Sub SelectedFilesGetFakesOfTheSameNameAndSizeFilledWithSpaces()
        File.WriteAllText("a.txt", "a secret")
        ' Bytes such as 0 and 255 check that the fake's size follows the byte count; the empty
        ' file checks zero length.
        File.WriteAllBytes("b.bin", New Byte() {0, 1, 2, 3, 255, 10, 13, 32, 9, 200})
        File.WriteAllText("empty.dat", "")
        Using form As New Form1
            Dim boxes = Click(form, form.Button1, "a.txt", "b.bin", "empty.dat")
            For Each name In {"a.txt", "b.bin", "empty.dat"}
                Assert.Contains("Hideit or Fakeit: " & name, boxes)
                ' For example, "a secret" is 8 bytes, so its fake is 8 spaces.
                Assert.Equal(New String(" "c, CInt(New FileInfo(name).Length)), File.ReadAllText("c:\hideorfake\" & name))
            Next
            Assert.Contains("Hideit or Fakeit: Files created in c:\hideorfake", boxes)
            ' Four of the six boxes are checked above.
            Assert.Equal(6, boxes.Count)
            Assert.True(Directory.Exists("c:\hideorfake"))

            ' The folder is there now
            File.WriteAllText("c.txt", "another")
            Click(form, form.Button1, "c.txt")
            ' "another" has 7 characters, so the fake holds 7 spaces.
            Assert.Equal("       ", File.ReadAllText("c:\hideorfake\c.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledSelectionMakesNothing()
        File.WriteAllText("a.txt", "a secret")
        Using form As New Form1
            Assert.Empty(Click(form, form.Button1))
        End Using
        ' The working directory still holds only a.txt, so nothing was written there.
        Assert.Equal({Path.GetFullPath("a.txt")}, Directory.GetFileSystemEntries(Environment.CurrentDirectory))
    End Sub

    <Fact>
    Public Sub AboutShowsTheAboutText()
        Using form As New Form1
            Dim boxes = Click(form, form.Button2)
            Assert.Single(boxes)
            Assert.StartsWith("About the software: Hideit or Fakeit version 1.0" & vbCrLf, boxes(0))
            Assert.Contains("fake files will be created in your 'c:\hideorfake' folder.", boxes(0))
        End Using
    End Sub

    <Fact>
    Public Sub DonateHandsTheDonatePageToTheBrowser()
        Using form As New Form1
            Click(form, form.Button3)
        End Using
        ' Polls up to 100 times at 100 ms, about 10 seconds, until the log ends with a line feed.
        For waited = 1 To 100
            If File.Exists("IExplore.log") AndAlso File.ReadAllText("IExplore.log").EndsWith(vbLf) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal({Donate}, File.ReadAllLines("IExplore.log"))
    End Sub
End Class
