Imports System.Reflection
Imports P = SoftMS.My.MyProject

''' <summary>
''' Runs every public Sub of the classes whose name ends in "Tests", each on a fresh program state,
''' and prints "N passed, N failed". Message boxes are closed as they appear and their texts kept in
''' Messaggi.
''' </summary>
Module Runner
    Public Messaggi As New List(Of String)

    <STAThread>
    Function Main() As Integer
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Dim chiudi As New Timer With {.Interval = 50}
        AddHandler chiudi.Tick, AddressOf ChiudiMessaggi
        chiudi.Start()
        Dim passati, falliti As Integer
        For Each t As Type In GetType(Runner).Assembly.GetTypes().Where(Function(x) x.Name.EndsWith("Tests"))
            For Each m As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                ' An argument runs only the tests whose name holds it.
                If Environment.GetCommandLineArgs().Length > 1 AndAlso Not (t.Name & "." & m.Name).Contains(Environment.GetCommandLineArgs()(1)) Then Continue For
                Nuovo()
                Try
                    m.Invoke(Activator.CreateInstance(t), Nothing)
                    passati += 1
                    Console.WriteLine("PASS " & t.Name & "." & m.Name)
                Catch ex As TargetInvocationException
                    falliti += 1
                    Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & ex.InnerException.ToString())
                End Try
            Next
        Next
        Console.WriteLine(passati & " passed, " & falliti & " failed")
        Return If(falliti = 0, 0, 1)
    End Function

    ' The program as it starts: main shown, no database chosen, no municipality database on disk.
    Private Sub Nuovo()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        P.Forms.main = Nothing
        P.Forms.Cerca = Nothing
        P.Forms.Metadati = Nothing
        P.Forms.Con_P = Nothing
        P.Forms.Con_L = Nothing
        For Each file As String In IO.Directory.GetFiles(Application.StartupPath, "CdI_Tabelle_*")
            IO.File.Delete(file)
        Next
        SoftMS.currdb = "nd"
        SoftMS.mypro = Nothing
        SoftMS.mycom = Nothing
        SoftMS.myPL = Nothing
        SoftMS.inuller = 0
        Messaggi.Clear()
        P.Forms.main.Show()
    End Sub

    Private Sub ChiudiMessaggi(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                For Each campo As FieldInfo In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                    If campo.FieldType Is GetType(String) AndAlso campo.Name.Contains("text") Then Messaggi.Add(CStr(campo.GetValue(f)))
                Next
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs apri, which opens a modal form, and runs passi inside it once it is up; the form is
    ''' closed afterwards if passi left it open.
    ''' </summary>
    Public Sub Dialogo(ByVal apri As Action, ByVal passi As Action)
        Dim errore As Exception = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Try
                                   passi()
                               Catch ex As Exception
                                   errore = ex
                               End Try
                               For Each aperta As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If aperta.Modal Then aperta.Close()
                               Next
                           End Sub
        t.Start()
        apri()
        If t.Enabled Then
            t.Stop()
            Throw New Exception("Il dialogo non si è aperto")
        End If
        If errore IsNot Nothing Then Throw New Exception("Nel dialogo", errore)
    End Sub

    ''' <summary>The user opens the list of a combo box.</summary>
    Public Sub Apri(ByVal combo As ComboBox)
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(combo, {EventArgs.Empty})
    End Sub

    ''' <summary>The user opens the list of a combo box and picks the entry shown as testo.</summary>
    Public Sub Scegli(ByVal combo As ComboBox, ByVal testo As String)
        Apri(combo)
        combo.SelectedIndex = combo.FindStringExact(testo)
        If combo.SelectedIndex < 0 Then Throw New Exception(testo & " non è in " & combo.Name & ": " & String.Join("/", combo.Items.Cast(Of Object).Select(Function(x) combo.GetItemText(x))) & " DM=" & combo.DisplayMember)
    End Sub

    Public Sub Uguale(ByVal atteso As Object, ByVal valore As Object, Optional ByVal cosa As String = "")
        If Not Object.Equals(atteso, valore) Then Throw New Exception(cosa & " atteso <" & CStr(atteso) & "> trovato <" & CStr(valore) & ">")
    End Sub

    ''' <summary>Chooses a municipality in Cerca, opened from main's menu, as a user does.</summary>
    Public Sub ScegliComune(ByVal regione As String, ByVal provincia As String, ByVal comune As String)
        Dialogo(Sub() P.Forms.main.TSselCom.PerformClick(),
                Sub()
                    Scegli(P.Forms.Cerca.CMBregione, regione)
                    Scegli(P.Forms.Cerca.CMBprovincia, provincia)
                    Scegli(P.Forms.Cerca.CMBcomune, comune)
                    P.Forms.Cerca.BTTvisualizza.PerformClick()
                End Sub)
    End Sub
End Module
