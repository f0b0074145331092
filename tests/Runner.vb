' Runs each Public Sub of the classes named ...Tests on this thread and ends with the line
' "N passed, N failed". A timer answers the message boxes and modal forms that a test opens, so
' that none of them hangs the run.
Imports System.Reflection

Public Module Runner
    ''' <summary>The text of each message box shown during the current test.</summary>
    Public Messages As New List(Of String)
    ''' <summary>How the next message boxes are answered; OK when empty.</summary>
    Public Answers As New Queue(Of DialogResult)
    Private ReadOnly OnModal As New Dictionary(Of String, Action(Of Form))

    ''' <summary>Runs act on the next form of that type that opens while a modal loop waits.</summary>
    Public Sub WhenShown(ByVal typeName As String, ByVal act As Action(Of Form))
        OnModal(typeName) = act
    End Sub

    Public Function Main(ByVal args() As String) As Integer
        Dim passed, failed As Integer
        Dim watch As New Timer With {.Interval = 40}
        AddHandler watch.Tick, AddressOf Watch_Tick
        watch.Start()
        For Each t As Type In GetType(Runner).Assembly.GetTypes().Where(Function(x) x.Name.EndsWith("Tests")).OrderBy(Function(x) x.Name)
            For Each m As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If m.GetParameters().Length > 0 OrElse (args.Length > 0 AndAlso Not (t.Name & "." & m.Name).Contains(args(0))) Then Continue For
                Messages.Clear() : Answers.Clear() : OnModal.Clear()
                Try
                    m.Invoke(Activator.CreateInstance(t), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & t.Name & "." & m.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & ex.InnerException.ToString())
                End Try
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    f.Dispose()
                Next
            Next
        Next
        StopServer()
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            ElseIf f.Modal AndAlso OnModal.ContainsKey(f.GetType().Name) Then
                Dim act As Action(Of Form) = OnModal(f.GetType().Name)
                OnModal.Remove(f.GetType().Name)
                act(f)
            End If
        Next
    End Sub

    ''' <summary>Lets the forms handle what is waiting, for ms milliseconds.</summary>
    Public Sub Pump(Optional ByVal ms As Integer = 100)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Public Sub Check(ByVal ok As Boolean, ByVal what As String)
        If Not ok Then Throw New Exception("check failed: " & what)
    End Sub

    Public Sub Same(ByVal expected As Object, ByVal actual As Object, Optional ByVal what As String = "")
        If Not Object.Equals(expected, actual) Then Throw New Exception(what & " expected <" & CStr(expected) & "> but was <" & CStr(actual) & ">")
    End Sub

    ''' <summary>Calls a non-public member, the way a click or a key reaches a control.</summary>
    Public Function CallHidden(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function
End Module
