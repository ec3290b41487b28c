Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a shown Form1 the way the program joins it: its Load through Show, keys through its
''' KeyDown and KeyUp events, the mouse through PicOnScreen1's events, menu items through
''' PerformClick, time through Timer1's Tick event, and its private state by reflection.
''' </summary>
Module Driver
    Private Const Any As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Public Function StartForm() As RayBreakerVBG001.Form1
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim f As New RayBreakerVBG001.Form1()
        f.Show()
        Return f
    End Function

    ''' <summary>A shown Form1 after the title's 200 ticks and the tick that sets up stage 1.</summary>
    Public Function StartStageOne() As RayBreakerVBG001.Form1
        Dim f = StartForm()
        Tick(f, 201)
        Return f
    End Function

    Public Function GetValue(ByVal target As Object, ByVal name As String) As Object
        Dim fi As FieldInfo = target.GetType().GetField(name, Any)
        If fi IsNot Nothing Then Return fi.GetValue(target)
        Return target.GetType().GetProperty(name, Any).GetValue(target, Nothing)
    End Function

    Public Sub SetValue(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, Any).SetValue(target, value)
    End Sub

    Public Function IntOf(ByVal target As Object, ByVal name As String) As Integer
        Return CInt(GetValue(target, name))
    End Function

    Public Function ElementOf(ByVal target As Object, ByVal name As String, ByVal ParamArray indices() As Integer) As Integer
        Return CInt(CType(GetValue(target, name), Array).GetValue(indices))
    End Function

    ''' <summary>Whether any slot of an Active array, of one or two dimensions, holds 1.</summary>
    Public Function AnyActive(ByVal target As Object, ByVal name As String) As Boolean
        Return CType(GetValue(target, name), Array).Cast(Of Integer)().Contains(1)
    End Function

    Public Sub SetElement(ByVal target As Object, ByVal name As String, ByVal value As Object, ByVal ParamArray indices() As Integer)
        CType(GetValue(target, name), Array).SetValue(value, indices)
    End Sub

    Public Function Item(ByVal f As Form, ByVal name As String) As ToolStripMenuItem
        Return CType(GetValue(f, name), ToolStripMenuItem)
    End Function

    ''' <summary>The items of one submenu of the right-click menu, such as "TimerToolStripMenuItem".</summary>
    Public Function SubItems(ByVal f As Form, ByVal parentName As String) As ToolStripMenuItem()
        Return Item(f, parentName).DropDownItems.OfType(Of ToolStripMenuItem)().ToArray()
    End Function

    ''' <summary>Clicks the item and checks that it alone of its submenu is checked.</summary>
    Public Sub Choose(ByVal choice As ToolStripMenuItem)
        choice.PerformClick()
        For Each other In CType(choice.OwnerItem, ToolStripMenuItem).DropDownItems.OfType(Of ToolStripMenuItem)()
            Assert.True(other.Checked = (other Is choice), choice.Text & " / " & other.Text)
        Next
    End Sub

    Public Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal args As Object)
        Dim t As Type = target.GetType()
        Dim mi As MethodInfo = Nothing
        While mi Is Nothing
            mi = t.GetMethod(onMethod, Any Or BindingFlags.DeclaredOnly)
            t = t.BaseType
        End While
        mi.Invoke(target, New Object() {args})
    End Sub

    Public Sub Tick(ByVal f As Form, Optional ByVal count As Integer = 1)
        Dim timer As Timer = CType(GetValue(f, "Timer1"), Timer)
        For i As Integer = 1 To count
            Raise(timer, "OnTick", EventArgs.Empty)
        Next
    End Sub

    Public Sub Key(ByVal f As Form, ByVal k As Keys, ByVal down As Boolean)
        Raise(f, If(down, "OnKeyDown", "OnKeyUp"), New KeyEventArgs(k))
    End Sub
End Module
