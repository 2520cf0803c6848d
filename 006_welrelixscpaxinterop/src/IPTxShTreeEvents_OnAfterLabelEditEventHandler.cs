/*
 * Declares a COM-hidden delegate whose handler receives a node interface, a cancel flag and a text
 * value.
 */
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop {

    /// <summary>
    /// Because aCancel is out, every handler path must assign it before returning, while aNewString
    /// arrives already set and any replacement is marshaled back as a BSTR.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IPTxShTreeEvents_OnAfterLabelEditEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IPTxShTreeNode aNode, [System.Runtime.InteropServices.OutAttribute()] out bool aCancel, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string aNewString);
}
