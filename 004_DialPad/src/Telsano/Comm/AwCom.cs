using System;
using System.IO.Ports;

namespace Telsano.Comm
{
    #region Enums

    public enum AwHandshake
    {
        None,
        XOnXOff,
        RtsCts,
        DtrDsr
    }

    public enum AwParity
    {
        None,
        Odd,
        Even,
        Mark,
        Space,
    }

    /// <summary>
    /// Numbering differs from StopBits, so map names rather than casting.
    /// </summary>
    public enum AwStopBits
    {
        One,
        OnePointFive,
        Two,
    }

    /// <summary>
    /// Explicit values make a cast to int give the bit count, so Eight yields 8.
    /// </summary>
    public enum AwDataBits
    {
        Four=4,
        Five=5,
        Six=6,
        Seven=7,
        Eight=8,
    }
    #endregion

    /// <summary>
    /// The modem's serial port "COM" + PortNumber, at 9600 baud, 8 data bits, no parity, one
    /// stop bit and no handshake.
    /// </summary>
    public class AwCommLE
    {
        // Port number
        private int _portNumber;

        // Serial port, null until opened
        private SerialPort _port = null;

        // Line settings
        private AwDataBits _dataBits = AwDataBits.Eight;
        private AwParity _parity = AwParity.None;
        private AwStopBits _stopBits = AwStopBits.One;
        private AwHandshake _handshake = AwHandshake.None;

        /// <summary>
        /// Port number; 3 names the port "COM3".
        /// </summary>
        public int PortNumber
        {
            get { return this._portNumber; }
            set { this._portNumber = value; }
        }

        /// <summary>
        /// Open the port.
        /// </summary>
        /// <returns>false when the port cannot be opened</returns>
        public bool OpenPort()
        {
            try {
                SerialPort port = new SerialPort("COM" + this._portNumber.ToString(), 9600);
                port.DataBits = (int)this._dataBits;
                port.Parity = (Parity)this._parity;
                port.StopBits = (StopBits)Enum.Parse(typeof(StopBits), this._stopBits.ToString());
                port.Handshake = (Handshake)this._handshake;
                port.Open();
                this._port = port;
                return true;
            }
            catch {
                return false;
            }
        }

        /// <summary>
        /// Close the port, if open.
        /// </summary>
        public void ClosePort()
        {
            if (this._port != null)
                this._port.Close();
            this._port = null;
        }

        /// <summary>
        /// Throw away what was received.
        /// </summary>
        public void ClearReadBuffer()
        {
            this._port.DiscardInBuffer();
        }

        /// <summary>
        /// Send the text as it is, if the port is open.
        /// </summary>
        /// <param name="text">Text</param>
        public void WriteText(string text)
        {
            if (this._port != null)
                this._port.Write(text);
        }

        /// <summary>
        /// Read what has been received so far.
        /// </summary>
        /// <returns>Received text, "" when nothing</returns>
        public string ReadText()
        {
            return this._port.ReadExisting();
        }
    }

}
