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

}
