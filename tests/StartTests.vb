Imports System.Globalization
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Start: das Hauptfenster, wie My.MyApplication es erzeugt, im Demo-Zustand, die Programm-Info und
''' die Eingabefelder.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' The subclass calls the protected startup steps of My.MyApplication, so the forms are built
    ''' as at program start without running the application's message loop.
    ''' </summary>
    Private Class Anwendung
        Inherits My.MyApplication

        Public Function Hauptfenster() As Form
            OnCreateSplashScreen()
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
    End Sub

    <Fact>
    Public Sub Hauptfenster_zeigt_nach_dem_Laden_die_Demo()
        Dim App As New Anwendung
        Dim Haupt As frmMain = App.Hauptfenster()
        Haupt.Show()
        Assert.EndsWith("DEMO", Haupt.Text)
        Assert.False(Haupt.RadioKreisbogen.Enabled)
        Assert.True(Haupt.txtOut.ReadOnly)
        Assert.False(Haupt.txtOut.ShortcutsEnabled)
        ' In the demo state txtOut is read-only, has its shortcuts switched off and shows the demo
        ' context menu instead of the standard one.
        Assert.Same(Haupt.ContextMenuDemo, Haupt.txtOut.ContextMenuStrip)
        Assert.Equal("Dies ist eine Demo", Haupt.ContextMenuDemo.Items(0).Text)
        Haupt.Close()

        ' OnCreateSplashScreen set SplashScreen, which shows the licence text and the assembly
        ' version.
        Dim Info As SplashScreen = Assert.IsType(Of SplashScreen)(App.SplashScreen)
        Info.Show()
        Assert.Equal(LicInfo, Info.txtInfo.Text)
        Assert.Equal("Version: " & GetType(SplashScreen).Assembly.GetName().Version.ToString(), Info.lblVersion.Text)
        Info.Close()
    End Sub

    <Fact>
    Public Sub Eingabefelder_lassen_nur_Ziffern_Rueckschritt_und_beim_Durchmesser_das_Komma_durch()
        Dim Haupt As frmMain = My.Forms.frmMain
        For Each Feld As TextBox In {Haupt.txtDurchmesser, Haupt.txtGenauigkeit, Haupt.txtZeilenNrStep}
            Assert.Equal("7"c, Taste(Feld, "7"c))
            Assert.Equal(ChrW(8), Taste(Feld, ChrW(8)))
            Assert.Equal(ChrW(0), Taste(Feld, "."c))
            Assert.Equal(ChrW(0), Taste(Feld, "a"c))
            Assert.Equal(If(Feld Is Haupt.txtDurchmesser, ","c, ChrW(0)), Taste(Feld, ","c))
        Next
    End Sub

    ''' <summary>
    ''' OnKeyPress is protected, so it is called through reflection to run the field's KeyPress
    ''' handlers; a rejected key comes back as ChrW(0).
    ''' </summary>
    Private Shared Function Taste(Feld As TextBox, Zeichen As Char) As Char
        Dim e As New KeyPressEventArgs(Zeichen)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Feld, {e})
        Return e.KeyChar
    End Function

End Class
