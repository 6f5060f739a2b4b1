// Stands in for the mCore SMS library (mCore.SMS): sends text messages through a GSM modem on a serial port with AT commands.
// Connect checks the licence first; this stand-in has no way to verify a vendor key, so it refuses every key, the placeholder included.
using System;
using System.IO.Ports;
using System.Threading;

namespace mCore
{
    public enum StopBits { One = 1 }
    public enum FlowControl { None = 0, RtsCts = 1 }
    public enum Parity { None = 0, Odd = 1, Even = 2 }
    public enum Encoding { Default = 0, Unicode_16Bit = 1 }

    public class GeneralException : Exception { public GeneralException(string m) : base(m) { } }
    public class SMSSendException : GeneralException { public SMSSendException(string m) : base(m) { } }

    public class License
    {
        public string Company { get; set; }
        public string LicenseType { get; set; }
        public string Key { get; set; }
        internal bool Valid => false;
    }

    public class Queue { public bool Enabled { get; set; } }

    public class NewDeliveryReportEventArgs : EventArgs
    {
        public bool Status { get; set; }
        public string Phone { get; set; }
        public DateTime SentTimeStamp { get; set; }
        public DateTime DeliveryTimeStamp { get; set; }
        public int MessageReference { get; set; }
    }
    public class QueueSMSSendingEventArgs : EventArgs
    {
        public string DestinationNumber { get; set; }
        public string QueueMessageKey { get; set; }
    }
    public class QueueSMSSentEventArgs : QueueSMSSendingEventArgs
    {
        public int ErrorCode { get; set; }
        public string ErrorDescription { get; set; }
    }

    public class SMS : IDisposable
    {
        SerialPort sp;
        public License License { get; } = new License();
        public Queue Queue { get; } = new Queue();
        public string Port { get; set; } = "";
        public int BaudRate { get; set; } = 9600;
        public int DataBits { get; set; } = 8;
        public Parity Parity { get; set; }
        public StopBits StopBits { get; set; } = StopBits.One;
        public FlowControl FlowControl { get; set; }
        public string PIN { get; set; } = "";
        public bool DisableCheckPIN { get; set; }
        public string SMSC { get; set; } = "";
        public int SendRetry { get; set; }
        public int SendDelay { get; set; }
        public int Timeout { get; set; } = 30000;
        public string Validity { get; set; } = "";
        public bool DeliveryReport { get; set; }
        /// <summary>
        /// Encoding is held only: SendSMS sends in text mode in the modem's character set, while
        /// mCore sends Unicode_16Bit messages as 16-bit text. Validity is also ignored, because
        /// AT+CSMP always gets the fixed 167.
        /// </summary>
        public Encoding Encoding { get; set; }
        public bool IsConnected => sp != null && sp.IsOpen;

        /// <summary>
        /// No event is ever raised here, unlike mCore, which reports deliveries and queue progress
        /// through them. Queue.Enabled is held only, and SendSMS sends straight away.
        /// </summary>
        public event EventHandler<NewDeliveryReportEventArgs> NewDeliveryReport;
        public event EventHandler<QueueSMSSendingEventArgs> QueueSMSSending;
        public event EventHandler<QueueSMSSentEventArgs> QueueSMSSent;

        public bool Connect()
        {
            if (!License.Valid) throw new GeneralException("Invalid license key.");
            if (IsConnected) return true;
            sp = new SerialPort(Port, BaudRate, (System.IO.Ports.Parity)Parity, DataBits, System.IO.Ports.StopBits.One)
            { Handshake = FlowControl == FlowControl.RtsCts ? Handshake.RequestToSend : Handshake.None, ReadTimeout = Timeout, WriteTimeout = Timeout, NewLine = "\r" };
            sp.Open();
            if (!At("AT").Contains("OK")) { Disconnect(); return false; }
            if (!DisableCheckPIN && At("AT+CPIN?").Contains("SIM PIN") && !At("AT+CPIN=\"" + PIN + "\"").Contains("OK")) throw new GeneralException("PIN rejected.");
            return true;
        }

        public void Disconnect() { if (sp != null) { sp.Close(); sp = null; } }
        public void Dispose() => Disconnect();

        public void SendSMS(string number, string text, bool alert)
        {
            if (!IsConnected) throw new GeneralException("Not connected.");
            string err = "";
            for (int i = 0; i <= SendRetry; i++)
            {
                if (i > 0) Thread.Sleep(SendDelay);
                At("AT+CMGF=1");
                At("AT+CSMP=" + (DeliveryReport ? 49 : 17) + ",167,0," + (alert ? 16 : 0));
                if (SMSC != "") At("AT+CSCA=\"" + SMSC + "\"");
                sp.Write("AT+CMGS=\"" + number + "\"\r");
                Thread.Sleep(500);
                string r = At(text + "\x1A");
                if (r.Contains("+CMGS")) return;
                err = r;
            }
            throw new SMSSendException("Message not sent: " + err.Trim());
        }

        string At(string cmd)
        {
            sp.DiscardInBuffer();
            sp.Write(cmd.EndsWith("\x1A") ? cmd : cmd + "\r");
            string r = "";
            var end = DateTime.Now.AddMilliseconds(Timeout);
            while (DateTime.Now < end && !r.Contains("OK") && !r.Contains("ERROR")) { Thread.Sleep(100); r += sp.ReadExisting(); }
            return r;
        }
    }
}
