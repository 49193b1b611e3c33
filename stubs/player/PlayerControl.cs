// Stand-in for the native player control: the COM server with CLSID 33BADE95-73B3-405D-8F98-1BCFD1492E54
// that playerLib.controlClass creates (a video renderer, not available here). It plays nothing. It keeps the
// state a player has (window handles, opened name, stopped / playing / buffering, play time) and reports it
// through the control's own events (playerLib._IcontrolEvents_Event), raised synchronously on the caller's
// thread, because the program's handlers touch Windows Forms controls.
//
// How it is reached: under Mono, "New playerLib.controlClass()" calls CoCreateInstance in ole32.dll. The
// native stand-in stubs/native/ole32.c loads this assembly and calls ComServer.CreateInstance, which returns
// Marshal.GetIUnknownForObject of a new PlayerControl. Mono then sends every Icontrol call and every event
// add / remove on the controlClass to this object, with the caller's own delegates.
using System;
using System.Diagnostics;
using System.IO;
using System.Runtime.InteropServices;
using playerLib;

namespace PlayerStandIn
{
    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class PlayerControl : control
    {
        /// <summary>The player's status codes, as the program reads them (main.Handlers.vb OnPlayerStateChanged).</summary>
        public const int Stopped = 0, Playing = 1, Buffering = 2, Paused = 3;

        private readonly Stopwatch _clock = new Stopwatch();

        public int VideoWindow { get; private set; }
        public int AppWindow { get; private set; }
        public string FileName { get; private set; }
        public int Status { get; private set; } = Stopped;
        public int ResizeCount { get; private set; }

        public event _IcontrolEvents_playingEventHandler playing;
        public event _IcontrolEvents_FailedEventHandler Failed;
        public event _IcontrolEvents_refreshEventHandler refresh;
        public event _IcontrolEvents_updateStatusEventHandler updateStatus;

        public void setHWND(int videoHWND)
        {
            VideoWindow = videoHWND;
        }

        public void setHWND2(int videoHWND, int appHWND)
        {
            VideoWindow = videoHWND;
            AppWindow = appHWND;
        }

        /// <summary>Nothing is drawn, so there is nothing to fit to the window: the call is only counted.</summary>
        public void resizeScreen()
        {
            ResizeCount++;
        }

        /// <summary>
        /// Opens the name: buffering, then playing, with the play clock started. A name it can't open
        /// (empty, or neither a URL nor an existing file) leaves the player stopped and raises Failed.
        /// </summary>
        public void playMovie(string fileName)
        {
            _clock.Reset();
            FileName = fileName;
            if (!CanOpen(fileName))
            {
                Status = Stopped;
                Failed?.Invoke();
                return;
            }
            SetStatus(Buffering);
            _clock.Start();
            SetStatus(Playing);
        }

        /// <summary>Stops playing; reports stopped (0) only when something was open.</summary>
        public void closeMovie()
        {
            _clock.Reset();
            if (Status != Stopped)
            {
                SetStatus(Stopped);
            }
        }

        /// <summary>
        /// The program's timer calls this to pump the player's events: while playing it reports the
        /// position (whole seconds since play began) and the duration, 0 because a stream being played live
        /// has no known length; then it raises refresh.
        /// </summary>
        public void toggleEvents()
        {
            if (Status == Playing)
            {
                playing?.Invoke((int)(_clock.ElapsedMilliseconds / 1000), 0);
            }
            refresh?.Invoke();
        }

        private void SetStatus(int status)
        {
            Status = status;
            updateStatus?.Invoke(status);
        }

        private static bool CanOpen(string name)
        {
            if (string.IsNullOrWhiteSpace(name))
            {
                return false;
            }
            if (Uri.TryCreate(name, UriKind.Absolute, out Uri uri) && !uri.IsFile)
            {
                return true;
            }
            return File.Exists(uri != null ? uri.LocalPath : name);
        }
    }

    /// <summary>Called by the native CoCreateInstance (stubs/native/ole32.c).</summary>
    public static class ComServer
    {
        /// <summary>
        /// Creates a PlayerControl and writes its COM interface for the IID at riid into *ppv;
        /// returns the HRESULT of the QueryInterface.
        /// </summary>
        public static int CreateInstance(IntPtr riid, IntPtr ppv)
        {
            Guid iid = (Guid)Marshal.PtrToStructure(riid, typeof(Guid));
            IntPtr unknown = Marshal.GetIUnknownForObject(new PlayerControl());
            try
            {
                int hr = Marshal.QueryInterface(unknown, ref iid, out IntPtr itf);
                Marshal.WriteIntPtr(ppv, hr == 0 ? itf : IntPtr.Zero);
                return hr;
            }
            finally
            {
                Marshal.Release(unknown);
            }
        }
    }
}
