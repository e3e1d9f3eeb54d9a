Imports System.Linq
Imports System.Threading
Imports FTD2XX_NET

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs the tests' form work on one UI thread with its own message loop: Mono's Windows Forms wants
' one UI thread, and the program's default form instances (My.Forms) belong to the thread that
' makes them.
Module Ui
    Private host As Control
    Private failure As Exception
    Public ReadOnly Radio As String = IO.Path.Combine(IO.Path.GetTempPath(), "srcado-radio-" & Process.GetCurrentProcess().Id & ".txt")

    ' The program's default form instances (fo_main, fo_state, ...) on the UI thread.
    Public ReadOnly Property Forms As SRC_ADO_V3.My.MyProject.MyForms
        Get
            Return SRC_ADO_V3.My.MyProject.Forms
        End Get
    End Property

    Public Sub Run(ByVal work As Action)
        If host Is Nothing Then
            Dim started As New ManualResetEvent(False)
            Dim thread As New Thread(Sub()
                                         Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
                                         host = New Control()
                                         host.CreateControl()
                                         started.Set()
                                         Application.Run()
                                     End Sub)
            thread.IsBackground = True
            thread.SetApartmentState(ApartmentState.STA)
            thread.Start()
            started.WaitOne()
        End If
        failure = Nothing
        host.Invoke(Sub()
                        Try
                            work()
                        Catch ex As Exception
                            If failure Is Nothing Then failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' A fresh program and a power-on module with the given description and an empty radio file.
    Public Sub PowerOn(Optional ByVal description As String = "SRC_ADO 4AO 4DO HV3.1 T2", Optional ByVal devices As Integer = 1)
        Environment.SetEnvironmentVariable("SRCADO_DESCRIPTION", description)
        Environment.SetEnvironmentVariable("SRCADO_DEVICES", devices.ToString())
        Environment.SetEnvironmentVariable("SRCADO_RADIO", Radio)
        IO.File.WriteAllText(Radio, "")
        SrcAdoModule.Instance.Reset()
        Array.Clear(str_Cmb_func_output, 0, str_Cmb_func_output.Length)
        Array.Clear(str_cmb_device, 0, str_cmb_device.Length)
        Array.Clear(ui_func_output, 0, ui_func_output.Length)
        Array.Clear(ui_func_sensor, 0, ui_func_sensor.Length)
        Array.Clear(g_scale_data, 0, g_scale_data.Length)
        g_open_error = 0
    End Sub

    ' Power-on, then the main window opens and reads the module.
    Public Sub StartMain(Optional ByVal description As String = "SRC_ADO 4AO 4DO HV3.1 T2")
        PowerOn(description)
        Forms.fo_main.Show()
    End Sub

    ' Runs the action on the first shown form of type T (other than the main window), from a timer,
    ' so that it also reaches a modal dialog that the code under test opens.
    ' (X maps a window after it is made visible: the action waits a few ticks for it.)
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        Dim seen As Integer = 0
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is T AndAlso f.Visible AndAlso Not TypeOf f Is fo_main Then
                                           seen += 1
                                           If seen < 4 Then Exit For
                                           timer.Stop()
                                           Try
                                               action(DirectCast(f, T))
                                           Catch ex As Exception
                                               If failure Is Nothing Then failure = ex
                                               f.Close()
                                           End Try
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ' Hands the text of the message box that the code under test shows (Mono's MessageBox form) to
    ' take, and closes the box.
    Public Sub WhenMessageShown(ByVal take As Action(Of String))
        WhenShown(Of Form)(Sub(f)
                               take(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                               f.Close()
                           End Sub)
    End Sub

    ' Chooses the file in the file dialog that the code under test opens (Mono's dialog form).
    Public Sub ChooseFile(ByVal path As String)
        WhenShown(Of Form)(Sub(f)
                               f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                               f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                           End Sub)
    End Sub

    ' One request frame to the module, as hex text; the reply as hex text.
    Public Function Exchange(ByVal frame As String) As String
        Dim bytes(frame.Length \ 2 - 1) As Byte
        For i As Integer = 0 To bytes.Length - 1
            bytes(i) = Convert.ToByte(frame.Substring(2 * i, 2), 16)
        Next
        Return BitConverter.ToString(SrcAdoModule.Instance.Exchange(bytes)).Replace("-", "")
    End Function

    ' Lets the message loop run for a while (timers, polls).
    Public Sub Wait(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub
End Module

' Closes what a test left open, so that the next one starts with a new main window.
Public MustInherit Class UiTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                       f.Close()
                   Next
               End Sub)
    End Sub
End Class
