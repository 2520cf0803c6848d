// Stand-in for the open/save dialog (coclass DorraFenShOpenSaveDlg), which is part of the
// product's own COM DLL and can't be had here: it hands on to WinForms' OpenFileDialog and
// SaveFileDialog, raising OnFormShow before the dialog shows and OnFormClose after it closes.
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    /// <summary>
    /// Only FileName, Filter, InitialDir, Title, ShowOpen, ShowSave and the OnFormShow and
    /// OnFormClose events do anything in this stub. AboutBox and every other property throw
    /// NotSupportedException, and the folder, selection, type and help events take handlers but
    /// never call them.
    /// </summary>
    [Guid("C8E24C0A-E2CA-11D1-81A0-000021559381")]
    public class DorraFenShOpenSaveDlg : welrelix.scpax.interop.DorraFenShOpenSaveDlg
    {
        private IPTxShOpenSaveDlgEvents_OnFormShowEventHandler formShow;
        private IPTxShOpenSaveDlgEvents_OnFormCloseEventHandler formClose;

        public string FileName { get; set; } = "";

        public string Filter { get; set; } = "";

        public string InitialDir { get; set; } = "";

        public string Title { get; set; } = "";

        public bool ShowOpen()
        {
            return Show(new OpenFileDialog());
        }

        public bool ShowSave()
        {
            return Show(new SaveFileDialog());
        }

        private bool Show(FileDialog dialog)
        {
            using (dialog)
            {
                dialog.FileName = FileName;
                dialog.Filter = Filter;
                dialog.InitialDirectory = InitialDir;
                dialog.Title = Title;
                formShow?.Invoke();
                bool ok = dialog.ShowDialog() == DialogResult.OK;
                if (ok) FileName = dialog.FileName;
                formClose?.Invoke();
                return ok;
            }
        }

        public void AboutBox() { throw new NotSupportedException(); }
        public string FileTitle { get { throw new NotSupportedException(); } }
        public IPTxStrings Files { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FilterIndex { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int hWnd { get { throw new NotSupportedException(); } }
        public int FormWidth { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FormHeight { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FormLeft { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FormTop { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FormWindowState { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int FormSplitterPos { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool AllowMultiSelect { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool CreatePrompt { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool ExtensionDifferent { get { throw new NotSupportedException(); } }
        public bool FileMustExist { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool HideReadOnly { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool NoChangeDir { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public object _ObjectDefault { get { throw new NotSupportedException(); } }
        public bool NoDereferenceLinks { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool NoReadOnlyReturn { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool NoValidate { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool ReadOnly { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool ShowHelp { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool AllowTree { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public string DefaultExt { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool ShowTree { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool OleDrag { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool OleDrop { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool ShowHidden { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool OverwritePrompt { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public int OwnerHWND { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public stdole.StdFont FormFont { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        public bool Executing { get { throw new NotSupportedException(); } }

        event IPTxShOpenSaveDlgEvents_OnFormShowEventHandler IPTxShOpenSaveDlgEvents_Event.OnFormShow { add { formShow += value; } remove { formShow -= value; } }
        event IPTxShOpenSaveDlgEvents_OnFormCloseEventHandler IPTxShOpenSaveDlgEvents_Event.OnFormClose { add { formClose += value; } remove { formClose -= value; } }
        // WinForms' file dialogs report no folder, selection, type or help changes: never raised.
        event IPTxShOpenSaveDlgEvents_OnFolderChangedEventHandler IPTxShOpenSaveDlgEvents_Event.OnFolderChanged { add { } remove { } }
        event IPTxShOpenSaveDlgEvents_OnSelectionChangedEventHandler IPTxShOpenSaveDlgEvents_Event.OnSelectionChanged { add { } remove { } }
        event IPTxShOpenSaveDlgEvents_OnTypeChangedEventHandler IPTxShOpenSaveDlgEvents_Event.OnTypeChanged { add { } remove { } }
        event IPTxShOpenSaveDlgEvents_OnHelpEventHandler IPTxShOpenSaveDlgEvents_Event.OnHelp { add { } remove { } }
    }
}
