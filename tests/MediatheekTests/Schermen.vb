Imports System.IO
Imports System.Runtime.InteropServices
Imports Xunit

''' <summary>
''' Drives the screens as a user would: a form is shown, its controls are found by name, filled
''' in and its buttons pressed. Every test closes what it left open.
''' </summary>
Public MustInherit Class Schermen
    Implements IDisposable

    ''' <summary>
    ''' Mono hands an exception in a screen's event handler to Application.ThreadException; each
    ''' one fails the test.
    ''' </summary>
    Private Shared ReadOnly mlstFouten As New List(Of Exception)

    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv() As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' The screens read and write their files beside the program (Application.StartupPath), which
    ''' Mono takes from the first command-line argument. Under the test host that is the host's own
    ''' folder, so it is pointed at MediatheekGUI.exe in the test output, where the program lies.
    ''' </summary>
    Shared Sub New()
        Dim sProgramma As String = Path.Combine(Path.GetDirectoryName(GetType(Schermen).Assembly.Location), "MediatheekGUI.exe")
        mono_runtime_set_main_args(1, New IntPtr() {Marshal.StringToHGlobalAnsi(sProgramma)})
        AddHandler Application.ThreadException, Sub(sender, e) mlstFouten.Add(e.Exception)
    End Sub

    ''' <summary>
    ''' Answers a message box that no Dialogen of the test itself expects, and fails the test.
    ''' </summary>
    Private ReadOnly moOnverwacht As New Dialogen

    Protected Sub New()
        mlstFouten.Clear()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("nl-BE")
    End Sub

    Public Shared Function Tonen(ByVal oForm As Form) As Form
        oForm.Show()
        Application.DoEvents()
        Return oForm
    End Function

    Public Shared Function Veld(Of T As Control)(ByVal oForm As Form, ByVal sNaam As String) As T
        Return CType(oForm.Controls.Find(sNaam, True)(0), T)
    End Function

    Public Shared Sub Typ(ByVal oForm As Form, ByVal sNaam As String, ByVal sTekst As String)
        Veld(Of Control)(oForm, sNaam).Text = sTekst
    End Sub

    Public Shared Sub Klik(ByVal oForm As Form, ByVal sNaam As String)
        Veld(Of Button)(oForm, sNaam).PerformClick()
        Application.DoEvents()
    End Sub

    Public Shared Sub Kies(ByVal oForm As Form, ByVal sCombo As String, ByVal sTekst As String)
        Dim oCombo As ComboBox = Veld(Of ComboBox)(oForm, sCombo)
        oCombo.SelectedIndex = oCombo.Items.Cast(Of Object)().ToList().FindIndex(Function(o) oCombo.GetItemText(o) = sTekst)
    End Sub

    ''' <summary>
    ''' Selects a row and clicks it, as the screens read the choice on either event.
    ''' </summary>
    Public Shared Sub KiesRij(ByVal oForm As Form, ByVal sLijst As String, ByVal iRij As Integer)
        Dim oLijst As ListView = Veld(Of ListView)(oForm, sLijst)
        oLijst.Items(iRij).Selected = True
        oLijst.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oLijst, New Object() {EventArgs.Empty})
    End Sub

    Public Shared Function Rijen(ByVal oForm As Form, ByVal sLijst As String) As String
        Return String.Join("|", Veld(Of ListView)(oForm, sLijst).Items.Cast(Of ListViewItem)().Select( _
            Function(i) String.Join(" ", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))))
    End Function

    ''' <summary>
    ''' The open form of this type that was opened last, or Nothing.
    ''' </summary>
    Public Shared Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            oForm.Dispose()
        Next
        moOnverwacht.Dispose()
        Assert.Empty(mlstFouten)
        Assert.Empty(moOnverwacht.Teksten)
    End Sub

End Class
