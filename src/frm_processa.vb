Imports System.Threading.Thread

Partial Public Class frm_processa
    ''' <summary>
    ''' The declared bound of 80 gives 81 slots, indexes 0 to 80.
    ''' </summary>
    Dim foram(80) As String
    Dim objword As Object

    Dim dd_web As String
    Dim fazconta As Integer
    Dim dalos As Integer

    ''' <summary>
    ''' Array bounds are upper indexes: textos_dados(100) holds 101 items, linhas_indice(99999) holds 100,000.
    ''' </summary>
    Dim textos_dados(100) As String
    ''' <summary>
    ''' By the same rule, dadoini, dadofim and dadodoc below each hold 10,000 items, and ind_ind
    ''' holds 102.
    ''' </summary>
    Dim linhas_indice(99999) As String
    Dim dadoini(9999) As String
    Dim dadofim(9999) As String
    Dim dadodoc(9999) As String
    Dim ind_ind(101) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shared, so it can be called without a form instance. It forces a full collection and waits
    ''' for finalizers, then on NT-family Windows asks the OS to shrink the process working set.
    ''' </summary>
    Public Shared Sub FlushMemory()
        GC.Collect()
        ' Pending finalizers must finish before the working set is trimmed below.
        GC.WaitForPendingFinalizers()
        ' SetProcessWorkingSetSize is only available on NT-family Windows, so on other platforms
        ' the method stops after the collection.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            ' Passing -1 for both sizes asks Windows to trim the working set as far as it can.
            SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess.Handle, New IntPtr(-1), New IntPtr(-1))
        End If
    End Sub
    ''' <summary>
    ''' The sizes are IntPtr so they match pointer width in both 32-bit and 64-bit processes. The
    ''' Integer result is nonzero on success, and FlushMemory does not read it.
    ''' </summary>
    Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal process As IntPtr, ByVal minimumWorkingSetSize As IntPtr, ByVal maximumWorkingSetSize As IntPtr) As Integer
    ''' <summary>
    ''' Sends the same optical-zoom command, with the value 30, to each of 18 views in a fixed
    ''' order.
    ''' </summary>
    Public Sub ajustazoom()
        ' Each view is zoomed on its own, so a call that fails skips to the next view instead of
        ' stopping the rest.
        On Error Resume Next

        ' DONTPROMPTUSER runs the command without showing any dialog to the user, and the final 0
        ' fills the output argument.
        wb.w_lycos.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_yahoo.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_duck.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_alhea.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_bing.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_entire.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_google.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_googlea.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_web.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_myweb.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_aol.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_blekko.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_wow.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_contenko.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_start.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_ask.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        wb.w_ixquick.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

        ' There is no loop over the views, so a newly added view is zoomed only if a line like
        ' this is written for it.
        wb.w_yahoomx.ActiveXInstance.ExecWB(wb.Exec.OLECMDID_OPTICAL_ZOOM, wb.ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, 30, 0)

    End Sub
End Class
