Option Explicit On

Imports System
Imports System.IO
Imports System.Windows.Forms


Public Class Form1
    Dim fn As String
    Dim fi As FileInfo
    Dim fs As Long
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For Each filename As String In OpenFileDialog1.FileNames
                fn = IO.Path.GetFileName(filename)
                MsgBox(fn, , "Hideit or Fakeit")
                fi = New FileInfo(filename)
                If String.Compare(fi.FullName, IO.Path.GetFullPath("c:\hideorfake\" & fn), True) = 0 Then
                    MsgBox(fn & " is already in c:\hideorfake and is left as it is", , "Hideit or Fakeit")
                    Continue For
                End If
                fs = fi.Length
                If Directory.Exists("c:\hideorfake") Then

                Else
                    Directory.CreateDirectory("c:\hideorfake")
                End If
                Dim writer As New System.IO.StreamWriter("c:\hideorfake\" & fn)
                For n As Long = 0 To fs - 1
                    writer.Write(" ")
                Next
                writer.Close()
                MsgBox("Files created in c:\hideorfake", , "Hideit or Fakeit")
            Next
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MsgBox("Hideit or Fakeit version 1.0" & vbCrLf & " " & vbCrLf & "Ever had to give  an important file to someone whom you didnt want to?" & vbCrLf & "Now with 'Hideit or Fakeit' such a situation wont be a problem anymore. Use this small little software to trick anyone. Create a fake file with the exact name and size of the original automatically and send it to anyone.The file sent will not open on their computer." & vbCrLf & " " & vbCrLf & "How this works?" & vbCrLf & " " & vbCrLf & "1.Click on the leftmost button that is the select files button." & vbCrLf & "You can browse and select multiple files with any extension." & vbCrLf & "2.Click ok and fake files will be created in your 'c:\hideorfake' folder." & vbCrLf & "Thats it. Now trick anyone with these files." & vbCrLf & " " & vbCrLf & "Copyright © Example Studio ", , "About the software")

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
       Process.Start("IExplore", "http://www.example-studio.example/Donate.htm")

    End Sub
End Class
