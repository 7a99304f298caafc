Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32

Friend Module MainWindowHost
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' The main window as the program builds it, never shown: showing it would open the release
    ''' notes and the activation dialog.
    ''' </summary>
    Friend Function Create() As App.MainForm
        Return New App.MainForm()
    End Function

    Friend Function [Call](target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    Friend Function Field(target As Object, name As String) As Object
        Return target.GetType().GetField(name, Flags).GetValue(target)
    End Function

    Friend Sub SetField(target As Object, name As String, value As Object)
        target.GetType().GetField(name, Flags).SetValue(target, value)
    End Sub

    ''' <summary>
    ''' Runs action and closes every modal window it opens (message boxes); returns how many.
    ''' </summary>
    Friend Function Dismissing(action As Action) As Integer
        Dim closed As Integer = 0
        Using timer As New Timer With {.Interval = 150}
            AddHandler timer.Tick, Sub()
                                       For Each modal In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           modal.Close()
                                           closed += 1
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return closed
    End Function

    ''' <summary>
    ''' Keeps the settings key's values and the settings the tests change, and puts them back on
    ''' Dispose.
    ''' </summary>
    Friend NotInheritable Class SettingsSnapshot
        Implements IDisposable

        Private ReadOnly _values As New Dictionary(Of String, Tuple(Of Object, RegistryValueKind))
        Private ReadOnly _recent As New List(Of String)(App.RegistrySettings.RecentItems)
        Private ReadOnly _skipAgreementAtStart As Boolean = App.RegistrySettings.SkipAgreementAtStart
        Private ReadOnly _fileName As String = App.RegistrySettings.CurrentFilePath

        Friend Sub New()
            Using key = Registry.CurrentUser.OpenSubKey(App.Text.StringTable.aC())
                If key Is Nothing Then Return
                For Each name In key.GetValueNames()
                    _values(name) = Tuple.Create(key.GetValue(name), key.GetValueKind(name))
                Next
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            App.RegistrySettings.RecentItems.Clear()
            App.RegistrySettings.RecentItems.AddRange(_recent)
            App.RegistrySettings.SkipAgreementAtStart = _skipAgreementAtStart
            App.RegistrySettings.CurrentFilePath = _fileName
            Using key = Registry.CurrentUser.CreateSubKey(App.Text.StringTable.aC())
                For Each name In key.GetValueNames()
                    If Not _values.ContainsKey(name) Then key.DeleteValue(name, False)
                Next
                For Each entry In _values
                    key.SetValue(entry.Key, entry.Value.Item1, entry.Value.Item2)
                Next
            End Using
        End Sub
    End Class
End Module
