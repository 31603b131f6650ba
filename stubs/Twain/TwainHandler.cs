// Stand-in for the TWAIN scanner classes the signature forms (Frm_Emza) use: a scanner that is
// never attached. TwainHandler is the (hidden) window that drives a scan; scanning here yields no
// images, which the forms report as a scanner fault.
using System.Collections.Generic;
using System.Windows.Forms;

/// <summary>The TWAIN session the forms hold a field of; nothing is called on it.</summary>
public class Twain
{
}

public class TwainHandler : Form
{
    /// <summary>Where the scanned image is to be written.</summary>
    public string FilePath { get; set; } = "";

    /// <summary>
    /// Scans every page into &lt;prefix&gt;&lt;n&gt;.&lt;extension&gt; and returns the files written. No
    /// scanner is attached, so none is.
    /// </summary>
    public List<string> ScanImages(string prefix, string extension)
    {
        return new List<string>();
    }
}
