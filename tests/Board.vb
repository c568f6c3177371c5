<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Makes and shows Form1 as the program does, clicks its controls, and reaches its private
''' fields and methods by reflection.
''' </summary>
Module Board
    Public ReadOnly AppDir As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
    Public ReadOnly OptPath As String = Path.Combine(AppDir, "opt.txt")
    Public ReadOnly SavePath As String = Path.Combine(AppDir, "sav0.txt")
    Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Public Sub DeleteFiles()
        File.Delete(OptPath)
        File.Delete(SavePath)
    End Sub

    ''' <summary>Shows a new Form1 so that Form1_Load runs, and seeds Rnd when a seed is given.</summary>
    Public Function Start(Optional ByVal seed As Integer = 0) As Form1
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        If seed <> 0 Then
            Rnd(-1)
            Randomize(seed)
        End If
        Return f
    End Function

    Public Function GetValue(ByVal o As Object, ByVal name As String) As Object
        Dim fi As FieldInfo = o.GetType.GetField(name, Flags)
        If fi Is Nothing Then fi = o.GetType.GetField("_" & name, Flags)
        Return fi.GetValue(o)
    End Function

    Public Sub SetValue(ByVal o As Object, ByVal name As String, ByVal value As Object)
        o.GetType.GetField(name, Flags).SetValue(o, value)
    End Sub

    Public Function CallPrivate(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return o.GetType.GetMethod(name, Flags).Invoke(o, args)
    End Function

    Public Function Ctl(ByVal o As Object, ByVal name As String) As Control
        Return CType(GetValue(o, name), Control)
    End Function

    ''' <summary>Clicks a control as the mouse does, through its OnClick.</summary>
    Public Sub ClickOn(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Flags).Invoke(c, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The visible or hidden picture button that shows the given text.</summary>
    Public Function PictureButtonOf(ByVal f As Form, ByVal text As String) As PictureButton
        For Each c As Control In f.Controls
            If TypeOf c Is PictureButton AndAlso c.Text = text Then Return CType(c, PictureButton)
        Next
        Return Nothing
    End Function

    Public Sub Roll(ByVal f As Form1)
        ClickOn(PictureButtonOf(f, "ROLL"))
    End Sub

    ''' <summary>Puts the given faces on the dice as a fresh roll, all six free to hold.</summary>
    Public Sub SetDice(ByVal f As Form1, ByVal ParamArray faces() As Integer)
        Dim vals(6) As Integer
        Dim free(6) As Boolean
        For i As Integer = 1 To 6
            vals(i) = faces(i - 1)
            free(i) = True
        Next
        SetValue(f, "intRollVals", vals)
        SetValue(f, "bolRollD", free)
        SetValue(f, "bolFirstRoll", False)
    End Sub
End Module

''' <summary>Deletes opt.txt and sav0.txt before and after each test, and closes its dialogs.</summary>
Public MustInherit Class BoardTest
    Implements IDisposable

    Protected ReadOnly d As New Dialogs

    Public Sub New()
        DeleteFiles()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        d.Dispose()
        DeleteFiles()
    End Sub
End Class

''' <summary>
''' Closes each dialog that the code opens, from a timer on the test's thread, and records what it
''' showed. cMsgBox is closed through its OK picture button; a MsgBox gets Answer.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Public OnOpen As Action(Of Form)
    Dim WithEvents tmrClose As New Timer

    Public Sub New()
        tmrClose.Interval = 50
        tmrClose.Start()
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClose.Tick
        For Each frm As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If Not frm.Visible OrElse Not frm.Modal Then Continue For
            tmrClose.Stop()
            If TypeOf frm Is cMsgBox Then
                Shown.Add(Ctl(frm, "TextBox1").Text)
                ClickOn(PictureButtonOf(frm, "OK"))
            ElseIf frm.GetType.Name = "MessageBoxForm" Then
                Shown.Add(CStr(GetValue(frm, "msgbox_text")))
                frm.DialogResult = Answer
            Else
                Shown.Add(frm.Text)
                If OnOpen IsNot Nothing Then OnOpen(frm)
                CType(Ctl(frm, "btnClose"), Button).PerformClick()
            End If
            tmrClose.Start()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrClose.Dispose()
    End Sub
End Class
