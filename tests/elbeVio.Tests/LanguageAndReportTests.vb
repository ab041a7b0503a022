Imports System.IO
Imports System.Reflection

''' <summary>
''' The texts of the language file on the screens, and the crash report that hands the error log on.
''' </summary>
Public Class LanguageAndReportTests

    <Fact>
    Public Sub LanguageFileGivesTheTextsAndTheFormsShowThem()
        TestEnv.StartProgram()
        elbeVio.GlobalProcedurs.InitializeLanguage("czech")
        Assert.Equal("Index tělesné hmotnosti (BMI)", elbeVio.Functions.Lng("BMI00001"))
        Assert.Equal("Kuchařka elbeVio obsahuje unikátní sdílení receptů mezi ostatními uživateli. Máte možnost získat tisíce receptů." & vbCrLf &
                     "Tato funkčnost je zpoplatněna ročním předplatným.", elbeVio.Functions.Lng("ACT00039"))
        Assert.Equal("", elbeVio.Functions.Lng("XXX00000"))

        ' Nástroje › Index tělesné hmotnosti: LokalForm puts the texts of the controls' tags in place of the designer's.
        Dim mTexts As String = ""
        TestEnv.DialogActions("FBMI") = Sub(f)
                                            Dim mForm As elbeVio.FBMI = CType(f, elbeVio.FBMI)
                                            mTexts = mForm.Text & "|" & mForm.GroupBox1.Text & "|" & mForm.Label1.Text & "|" & mForm.Cancel_Button.Text
                                            mForm.Close()
                                        End Sub
        elbeVio.My.MyProject.Forms.FMain.IndexTelesneHmotnostiToolStripMenuItem.PerformClick()
        Assert.Equal("Index tělesné hmotnosti (BMI)|Vaše údaje:|Hmotnost:|Zavřít", mTexts)
    End Sub

    ''' <summary>
    ''' The handler first looks for .NET Framework 4 Extended in HKLM, which the test step registers
    ''' as run.sh does.
    ''' </summary>
    <Fact>
    Public Sub CrashReportHandsOnTheErrorLogAndRemovesIt()
        Dim mData As String = TestEnv.StartProgram()
        Dim mLog As String = mData & "\" & elbeVio.Main.App.Ekucharka_ID & "_errorlog.log"
        Dim mOutbox As String = Path.Combine(mData, "Outbox")
        elbeVio.GlobalProcedurs.WriteErrorLog("tix: logged before the crash")
        Dim mHandler As MethodInfo = GetType(elbeVio.My.MyApplication).GetMethod("MyApplication_UnhandledException", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim mArgs As Object() = {elbeVio.My.MyProject.Application, New Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs(False, New Exception("x"))}

        ' "No" to the question: nothing is sent, the log stays.
        TestEnv.Answers.Enqueue(DialogResult.No)
        mHandler.Invoke(elbeVio.My.MyProject.Application, mArgs)
        Assert.StartsWith("V programu došlo k chybě!", TestEnv.Messages.Single())
        Assert.False(Directory.Exists(mOutbox))
        Assert.True(File.Exists(TestEnv.Native(mLog)))

        TestEnv.Answers.Enqueue(DialogResult.Yes)
        mHandler.Invoke(elbeVio.My.MyProject.Application, mArgs)
        Dim mMail As String = File.ReadAllText(Directory.GetFiles(mOutbox, "*.txt").Single())
        Assert.Contains("To: err@recipes-app.example", mMail)
        Assert.Contains("Attachment: " & mLog, mMail)
        Assert.Contains("tix: logged before the crash", mMail)
        Assert.Contains("System.Exception: x", mMail)
        Assert.False(File.Exists(TestEnv.Native(mLog)))
        Assert.Equal("Program bude ukončen", TestEnv.Messages.Last())
    End Sub

End Class
