// Stand-in for the pen tablet ActiveX control (a device): the mouse on the canvas is the pen.
// The left button is the pen tip, the right button the eraser end; a mouse has no pressure, so
// every packet carries full pressure.
using System;
using System.Windows.Forms;
using ActiveXStandIns;

namespace WITTABLET4Lib
{
    public enum TabletInterfaces
    {
        TAB_WINTAB = 0,
        WACOM_TABLET_INTERFACE_NORMAL = 0,
    }
}

namespace AxWITTABLET4Lib
{
    public class TabletPacket
    {
        public int x, y, p, bfSw, nWheel, nAzimth, nAltitude, nTwist;
    }
    public class _IWitTabletCtlEvents_PenDownEvent : TabletPacket { }
    public class _IWitTabletCtlEvents_PenUpEvent : TabletPacket { }
    public class _IWitTabletCtlEvents_EraserDownEvent : TabletPacket { }
    public class _IWitTabletCtlEvents_EraserUpEvent : TabletPacket { }
    public class _IWitTabletCtlEvents_PenMoveEvent : TabletPacket
    {
        public _IWitTabletCtlEvents_PenMoveEvent(int x, int y, int bfSw, int p, int nWheel, int nAzimth, int nAltitude, int nTwist)
        {
            this.x = x; this.y = y; this.bfSw = bfSw; this.p = p;
            this.nWheel = nWheel; this.nAzimth = nAzimth; this.nAltitude = nAltitude; this.nTwist = nTwist;
        }
    }
    public delegate void _IWitTabletCtlEvents_PenDownEventHandler(object sender, _IWitTabletCtlEvents_PenDownEvent e);
    public delegate void _IWitTabletCtlEvents_PenMoveEventHandler(object sender, _IWitTabletCtlEvents_PenMoveEvent e);
    public delegate void _IWitTabletCtlEvents_PenUpEventHandler(object sender, _IWitTabletCtlEvents_PenUpEvent e);
    public delegate void _IWitTabletCtlEvents_EraserDownEventHandler(object sender, _IWitTabletCtlEvents_EraserDownEvent e);
    public delegate void _IWitTabletCtlEvents_EraserUpEventHandler(object sender, _IWitTabletCtlEvents_EraserUpEvent e);

    public class AxWitTabletCtl4 : StandInControl
    {
        int ratio = 1;

        public event _IWitTabletCtlEvents_PenDownEventHandler PenDown;
        public event _IWitTabletCtlEvents_PenMoveEventHandler PenMove;
        public event _IWitTabletCtlEvents_PenUpEventHandler PenUp;
        public event _IWitTabletCtlEvents_EraserDownEventHandler EraserDown;
        public event _IWitTabletCtlEvents_EraserUpEventHandler EraserUp;

        /// <summary>1 while events are on, else 0.</summary>
        public int Enable { get; private set; }
        /// <summary>Packets still waiting: none with a mouse.</summary>
        public int QueuePackets { get { return 0; } }

        public void SelectTabletInterface(WITTABLET4Lib.TabletInterfaces tabletInterface) { }
        public void SetOverSamplingRatio(int ratio) { this.ratio = ratio; }
        public void EnableEvents(int enable) { Enable = enable == 0 ? 0 : 1; }

        /// <summary>Takes the window that the events come from and turns events on.</summary>
        public void StartEvents(int hWnd)
        {
            Canvas = Control.FromHandle(new IntPtr(hWnd));
            Canvas.MouseDown += (s, m) =>
            {
                if (Enable == 0) return;
                if (m.Button == MouseButtons.Left) PenDown?.Invoke(this, Packet<_IWitTabletCtlEvents_PenDownEvent>(m));
                else if (m.Button == MouseButtons.Right) EraserDown?.Invoke(this, Packet<_IWitTabletCtlEvents_EraserDownEvent>(m));
            };
            Canvas.MouseMove += (s, m) =>
            {
                if (Enable == 0) return;
                int bfSw = m.Button == MouseButtons.Left ? 1 : m.Button == MouseButtons.Right ? unchecked((int)0x80000000) : 0;
                PenMove?.Invoke(this, new _IWitTabletCtlEvents_PenMoveEvent(m.X * ratio, m.Y * ratio, bfSw, MaxPressure, 0, 0, 0, 0));
            };
            Canvas.MouseUp += (s, m) =>
            {
                if (Enable == 0) return;
                if (m.Button == MouseButtons.Left) PenUp?.Invoke(this, Packet<_IWitTabletCtlEvents_PenUpEvent>(m));
                else if (m.Button == MouseButtons.Right) EraserUp?.Invoke(this, Packet<_IWitTabletCtlEvents_EraserUpEvent>(m));
            };
            Enable = 1;
        }

        T Packet<T>(MouseEventArgs m) where T : TabletPacket, new()
        {
            return new T { x = m.X * ratio, y = m.Y * ratio, p = MaxPressure };
        }
    }
}
