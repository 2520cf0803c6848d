// Stand-in for the shell utilities (coclass DorraFenShUtils), which are part of the product's own
// COM DLL and can't be had here: image indexes into the shared placeholder image list and CSIDL
// look-ups through the shell namespace's IdList table (stubs/Shell.cs).
using System;
using System.Runtime.InteropServices;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    [Guid("C8E24C0C-E2CA-11D1-81A0-000021559381")]
    public class DorraFenShUtils : welrelix.scpax.interop.DorraFenShUtils
    {
        /// <summary>Every extension names a file; the placeholder list has one file image.</summary>
        public int GetImageIndexForExtension(string aExtension, bool aOpenImage) => Shell.FileImage;

        public int GetImageIndexForFile(string aFileName, bool aOpenImage) { throw new NotSupportedException(); }

        public bool CSIDLEqualsIdList(int aIdList, TPTxCSIDL aCSIDL) => Shell.CSIDLEqualsIdList(aIdList, aCSIDL);

        public bool CreateNewFolder(string aCreateHerePath, out string aNewName) { throw new NotSupportedException(); }
        public int GetSystemImageList(TPTxSysImageListSize aSize) { throw new NotSupportedException(); }
        public bool IsWin95() { throw new NotSupportedException(); }
        public bool IsOSR2orGreater() { throw new NotSupportedException(); }
        public bool IsWinNT() { throw new NotSupportedException(); }
        public bool HasWin95Shell() { throw new NotSupportedException(); }
        public float GetComCtl32Ver() { throw new NotSupportedException(); }
        public void AboutBox() { throw new NotSupportedException(); }
        public TPTxCSIDL FindCSIDLFromIdList(int aIdList) { throw new NotSupportedException(); }
        public string RegisterIconFromFile(string aIconFile) { throw new NotSupportedException(); }
        public void UnregisterIcon(string aRegisteredExtension) { throw new NotSupportedException(); }
        public bool IsNetworkDriveConnected(string aDrive) { throw new NotSupportedException(); }
    }
}
