// Stand-in for the CommBase serial-port library (classes CommBase.CommBase and CommBase.CommLine),
// over System.IO.Ports.SerialPort. Only the members EzPlot7/_9/ComPort.vb calls (DataTransfer and
// frmDownload reach the port through ComPort). As in the library, received bytes are handed to
// OnRxChar one at a time on the port's own receive thread, and receive errors to OnRxException.
using System;
using System.IO;
using System.IO.Ports;
using System.Text;
using System.Threading;

namespace CommBase
{
    public class CommBase
    {
        public enum Handshake { none }

        public class CommBaseSettings
        {
            internal string port = "COM1:";
            internal int baudRate = 2400;
            public int rxQueue;

            public void SetStandard(string Port, int Baud, Handshake Hs)
            {
                port = Port;
                baudRate = Baud;
            }
        }

        volatile SerialPort port;

        protected virtual CommBaseSettings CommSettings() { return new CommBaseSettings(); }
        protected virtual void OnRxChar(byte ch) { }
        protected virtual void OnRxException(Exception e) { }

        /// <summary>Opens the port named by CommSettings(); False when another program holds it.</summary>
        public bool Open()
        {
            CommBaseSettings s = CommSettings();
            // "COM1" / "Com1:" name the first serial port; on Linux that is /dev/ttyS0.
            string name = s.port.TrimEnd(':');
            int n;
            if (Path.DirectorySeparatorChar == '/' && name.StartsWith("COM", StringComparison.OrdinalIgnoreCase)
                && int.TryParse(name.Substring(3), out n))
                name = "/dev/ttyS" + (n - 1);
            SerialPort p = new SerialPort(name, s.baudRate, Parity.None, 8, StopBits.One);
            p.Handshake = System.IO.Ports.Handshake.None;
            if (s.rxQueue > 0) p.ReadBufferSize = s.rxQueue;
            p.ReadTimeout = 200;
            try { p.Open(); }
            catch (UnauthorizedAccessException) { return false; }
            port = p;
            Thread t = new Thread(() => Receive(p));
            t.IsBackground = true;
            t.Start();
            return true;
        }

        public void Close()
        {
            SerialPort p = port;
            port = null;
            if (p != null) p.Close();
        }

        protected void Sleep(int milliseconds) { Thread.Sleep(milliseconds); }

        internal void Write(byte[] data)
        {
            port.Write(data, 0, data.Length);
        }

        void Receive(SerialPort p)
        {
            byte[] buf = new byte[4096];
            while (port == p)
            {
                int n;
                try { n = p.Read(buf, 0, buf.Length); }
                catch (TimeoutException) { continue; }
                catch (Exception e)
                {
                    if (port == p) OnRxException(e);
                    return;
                }
                for (int i = 0; i < n; i++) OnRxChar(buf[i]);
            }
        }
    }

    public class CommLine : CommBase
    {
        public class CommLineSettings : CommBaseSettings
        {
            // rxFilter, rxTerminator and rxTerminatorRetured shape the library's line assembly, which
            // ComPort replaces by overriding OnRxChar; they are kept as given.
            public byte[] rxFilter;
            public byte rxTerminator;
            public bool rxTerminatorRetured;
            public byte[] txTerminator;
        }

        byte[] txTerminator;

        protected void Setup(CommLineSettings s)
        {
            txTerminator = s.txTerminator;
        }

        /// <summary>Sends the text as ASCII bytes, followed by txTerminator when one is set.</summary>
        protected void Send(string toSend)
        {
            byte[] text = Encoding.ASCII.GetBytes(toSend);
            byte[] term = txTerminator ?? new byte[0];
            byte[] data = new byte[text.Length + term.Length];
            text.CopyTo(data, 0);
            term.CopyTo(data, text.Length);
            Write(data);
        }
    }
}
