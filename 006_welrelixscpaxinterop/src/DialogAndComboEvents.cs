/*
 * Bridges COM connection-point events from three dialog and combo event interfaces to .NET
 * delegates. Each event provider wraps a connection-point container. On the first handler added,
 * it looks up one connection point and creates a list of sinks. Every later add creates a new sink
 * object holding that one delegate, advises it, and stores the returned cookie. Remove finds the
 * sink whose delegate equals the handler, unadvises it by cookie, and drops the connection point
 * and list once the last sink goes. Sink methods forward a COM callback only if their delegate for
 * that callback is set.
 */
using System;
using System.Runtime.InteropServices;

namespace welrelix.scpax.interop
{
  /// <summary>
  /// With ClassInterfaceType.None, no class interface is generated, so COM sees the sink only
  /// through the event interface it implements. An instance is advised once per handler added, so
  /// for a given callback it has at most one delegate set by the provider below. Callbacks whose
  /// delegate is unset do nothing.
  /// </summary>
  [ClassInterface(ClassInterfaceType.None)]
  internal sealed class IPTxShFolderBrowseDlgEvents_SinkHelper : IPTxShFolderBrowseDlgEvents
  {
    /// <summary>
    /// Cookie returned by Advise for this sink; remove passes it to Unadvise to detach this exact
    /// sink from the connection point.
    /// </summary>
    public int m_dwCookie;
    /// <summary>
    /// The provider sets only one of these delegate fields per sink, so a sink advised for one
    /// event ignores the other callbacks it receives.
    /// </summary>
    public IPTxShFolderBrowseDlgEvents_OnSelectionChangedEventHandler m_OnSelectionChangedDelegate;
    public IPTxShFolderBrowseDlgEvents_OnFormCloseEventHandler m_OnFormCloseDelegate;
    public IPTxShFolderBrowseDlgEvents_OnFormShowEventHandler m_OnFormShowDelegate;
  
    public void OnSelectionChanged()
    {
      // A null check lets the sink ignore a callback it was not subscribed for, even though the
      // COM source calls every method on every advised sink.
      if(m_OnSelectionChangedDelegate != null) { m_OnSelectionChangedDelegate(); }
    }

    public void OnFormClose()
    {
      if(m_OnFormCloseDelegate != null) { m_OnFormCloseDelegate(); }
    }

    public void OnFormShow()
    {
      if(m_OnFormShowDelegate != null) { m_OnFormShowDelegate(); }
    }
  }


  internal sealed partial class IPTxShFolderBrowseDlgEvents_EventProvider : IPTxShFolderBrowseDlgEvents_Event, IDisposable
  {
    /// <summary>
    /// Set once by the constructor; Init queries it for the connection point each time the provider
    /// goes from zero subscribers to one.
    /// </summary>
    private UCOMIConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// One entry per added handler, in add order. It is null before the first add and after the
    /// last remove, and remove treats null as an empty list.
    /// </summary>
    private System.Collections.ArrayList m_aEventSinkHelpers;
    /// <summary>
    /// Null is the "no subscribers" state; each add tests it to decide whether Init must run first.
    /// </summary>
    private UCOMIConnectionPoint m_ConnectionPoint;

    /// <summary>
    /// Looks up the connection point for the event interface and starts an empty sink list. It runs
    /// only when m_ConnectionPoint is null, so the list and the connection point are created
    /// together and released together.
    /// </summary>
    private void Init()
    {
      UCOMIConnectionPoint tmpConnectionPoint = null;
      // Guid(byte[]) reads the 16 bytes in its own field layout; the result is the interface ID
      // handed to FindConnectionPoint.
      System.Guid tmpIID = new System.Guid(new byte[] { 47, 76, 226, 200, 202, 226, 209, 17, 129, 160, 0, 0, 33, 85, 147, 129 });
      // If the container does not support this interface, the call fails here, before any sink is
      // created or advised.
      m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
      m_ConnectionPoint = tmpConnectionPoint;
      m_aEventSinkHelpers = new System.Collections.ArrayList();
    }

    /// <summary>
    /// Each add creates and advises its own sink instead of combining delegates, so every handler
    /// has a separate cookie and can be detached on its own.
    /// </summary>
    public event IPTxShFolderBrowseDlgEvents_OnSelectionChangedEventHandler OnSelectionChanged
    {
      add
      {
        // All events of this provider share one list and one connection point, so every add and
        // remove locks the same object.
        lock(this)
        {
          // This lazily connects on the first subscription, or reconnects after the last one was
          // removed.
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShFolderBrowseDlgEvents_SinkHelper tmpSinkHelper = new IPTxShFolderBrowseDlgEvents_SinkHelper();
          // If Advise throws, the sink is not added to the list, so the list holds only sinks the
          // source accepted.
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          // The delegate is assigned after Advise. A callback arriving in between finds the field
          // null and is skipped.
          tmpSinkHelper.m_OnSelectionChangedDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          // Removing before any add, or after everything was removed, gives cnt = 0, the loop does
          // not run, and remove is a no-op.
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShFolderBrowseDlgEvents_SinkHelper tmp = (IPTxShFolderBrowseDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            // Delegate.Equals matches the same target and method, so a new lambda with the same
            // body will not match. A handler that was never added also matches nothing and is
            // ignored.
            if(tmp.m_OnSelectionChangedDelegate != null && tmp.m_OnSelectionChangedDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              // cnt is the count before RemoveAt. With two handlers added, removing the first sees
              // cnt = 2 and keeps the connection point. Removing the second sees cnt = 1 and
              // resets both fields, so the next add calls Init again.
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              // Adding the same handler twice creates two sinks. Each remove detaches only the
              // earliest match, so it must be removed twice.
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// This is the same per-handler sink pattern as OnSelectionChanged, but it fills
    /// m_OnFormCloseDelegate. It shares the sink list with the other events, so a remove here also
    /// counts sinks added for them.
    /// </summary>
    public event IPTxShFolderBrowseDlgEvents_OnFormCloseEventHandler OnFormClose
    {
      add
      {
        lock(this)
        {
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShFolderBrowseDlgEvents_SinkHelper tmpSinkHelper = new IPTxShFolderBrowseDlgEvents_SinkHelper();
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          tmpSinkHelper.m_OnFormCloseDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShFolderBrowseDlgEvents_SinkHelper tmp = (IPTxShFolderBrowseDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            if(tmp.m_OnFormCloseDelegate != null && tmp.m_OnFormCloseDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// Sinks added for this event fill only m_OnFormShowDelegate. Because cnt counts sinks of all
    /// three events, removing this handler tears down the connection only if it was the sole
    /// subscriber of any kind.
    /// </summary>
    public event IPTxShFolderBrowseDlgEvents_OnFormShowEventHandler OnFormShow
    {
      add
      {
        lock(this)
        {
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShFolderBrowseDlgEvents_SinkHelper tmpSinkHelper = new IPTxShFolderBrowseDlgEvents_SinkHelper();
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          tmpSinkHelper.m_OnFormShowDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShFolderBrowseDlgEvents_SinkHelper tmp = (IPTxShFolderBrowseDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            if(tmp.m_OnFormShowDelegate != null && tmp.m_OnFormShowDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// The cast queries the wrapped object for the container interface and throws
    /// InvalidCastException if it does not provide one. No connection is made until an event gets
    /// its first handler.
    /// </summary>
    public IPTxShFolderBrowseDlgEvents_EventProvider(Object objIn)
    {
      m_ConnectionPointContainer = (UCOMIConnectionPointContainer)objIn;
    }

    public void Dispose()
    {
      // Runs Finalize through reflection on this instance; MethodInfo.Invoke dispatches virtually,
      // so the most-derived override runs. SuppressFinalize then stops the garbage collector from
      // finalizing the object a second time.
      typeof(Object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null); GC.SuppressFinalize(this);
    }
  }


  /// <summary>
  /// This is the sink for the open/save dialog's six callbacks. As with the folder-browse sink,
  /// each instance carries one delegate set by its provider and ignores the other callbacks.
  /// </summary>
  [ClassInterface(ClassInterfaceType.None)]
  internal sealed class IPTxShOpenSaveDlgEvents_SinkHelper : IPTxShOpenSaveDlgEvents
  {
    public int m_dwCookie;
    public IPTxShOpenSaveDlgEvents_OnHelpEventHandler m_OnHelpDelegate;
    public IPTxShOpenSaveDlgEvents_OnTypeChangedEventHandler m_OnTypeChangedDelegate;
    public IPTxShOpenSaveDlgEvents_OnSelectionChangedEventHandler m_OnSelectionChangedDelegate;
    public IPTxShOpenSaveDlgEvents_OnFolderChangedEventHandler m_OnFolderChangedDelegate;
    public IPTxShOpenSaveDlgEvents_OnFormCloseEventHandler m_OnFormCloseDelegate;
    public IPTxShOpenSaveDlgEvents_OnFormShowEventHandler m_OnFormShowDelegate;
  
    public void OnHelp()
    {
      if(m_OnHelpDelegate != null) { m_OnHelpDelegate(); }
    }

    public void OnTypeChanged()
    {
      if(m_OnTypeChangedDelegate != null) { m_OnTypeChangedDelegate(); }
    }

    public void OnSelectionChanged()
    {
      if(m_OnSelectionChangedDelegate != null) { m_OnSelectionChangedDelegate(); }
    }

    public void OnFolderChanged()
    {
      if(m_OnFolderChangedDelegate != null) { m_OnFolderChangedDelegate(); }
    }

    public void OnFormClose()
    {
      if(m_OnFormCloseDelegate != null) { m_OnFormCloseDelegate(); }
    }

    public void OnFormShow()
    {
      if(m_OnFormShowDelegate != null) { m_OnFormShowDelegate(); }
    }
  }


  internal sealed partial class IPTxShOpenSaveDlgEvents_EventProvider : IPTxShOpenSaveDlgEvents_Event, IDisposable
  {
    /// <summary>
    /// Behaves like the folder-browse provider's fields: m_ConnectionPoint and m_aEventSinkHelpers
    /// are null together when nothing is subscribed.
    /// </summary>
    private UCOMIConnectionPointContainer m_ConnectionPointContainer;
    private System.Collections.ArrayList m_aEventSinkHelpers;
    private UCOMIConnectionPoint m_ConnectionPoint;

    private void Init()
    {
      UCOMIConnectionPoint tmpConnectionPoint = null;
      // The 16 bytes differ from the folder-browse provider's array, so this container is asked
      // for a different connection point.
      System.Guid tmpIID = new System.Guid(new byte[] { 57, 76, 226, 200, 202, 226, 209, 17, 129, 160, 0, 0, 33, 85, 147, 129 });
      m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
      m_ConnectionPoint = tmpConnectionPoint;
      m_aEventSinkHelpers = new System.Collections.ArrayList();
    }

    /// <summary>
    /// The first handler added to any of the six events triggers Init. Each add then advises a
    /// fresh sink carrying only the OnHelp delegate.
    /// </summary>
    public event IPTxShOpenSaveDlgEvents_OnHelpEventHandler OnHelp
    {
      add
      {
        lock(this)
        {
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShOpenSaveDlgEvents_SinkHelper tmpSinkHelper = new IPTxShOpenSaveDlgEvents_SinkHelper();
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          tmpSinkHelper.m_OnHelpDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShOpenSaveDlgEvents_SinkHelper tmp = (IPTxShOpenSaveDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            // Only sinks created by the OnHelp add have m_OnHelpDelegate set, so sinks belonging
            // to other events are skipped even if their delegate is the same object.
            if(tmp.m_OnHelpDelegate != null && tmp.m_OnHelpDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              // The count covers sinks for all six events. For example, with one OnHelp and one
              // OnFolderChanged handler, removing OnHelp sees cnt = 2 and leaves the connection
              // open.
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// Same add/remove protocol as OnHelp, with the type-change delegate stored on its own sink.
    /// </summary>
    public event IPTxShOpenSaveDlgEvents_OnTypeChangedEventHandler OnTypeChanged
    {
      add
      {
        lock(this)
        {
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShOpenSaveDlgEvents_SinkHelper tmpSinkHelper = new IPTxShOpenSaveDlgEvents_SinkHelper();
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          tmpSinkHelper.m_OnTypeChangedDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShOpenSaveDlgEvents_SinkHelper tmp = (IPTxShOpenSaveDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            if(tmp.m_OnTypeChangedDelegate != null && tmp.m_OnTypeChangedDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// Each handler gets its own cookie, so removing one selection-changed handler leaves the
    /// others advised.
    /// </summary>
    public event IPTxShOpenSaveDlgEvents_OnSelectionChangedEventHandler OnSelectionChanged
    {
      add
      {
        lock(this)
        {
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShOpenSaveDlgEvents_SinkHelper tmpSinkHelper = new IPTxShOpenSaveDlgEvents_SinkHelper();
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          tmpSinkHelper.m_OnSelectionChangedDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShOpenSaveDlgEvents_SinkHelper tmp = (IPTxShOpenSaveDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            if(tmp.m_OnSelectionChangedDelegate != null && tmp.m_OnSelectionChangedDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// Folder-change subscriptions share the lock, list and connection point with the other five
    /// events of this provider.
    /// </summary>
    public event IPTxShOpenSaveDlgEvents_OnFolderChangedEventHandler OnFolderChanged
    {
      add
      {
        lock(this)
        {
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShOpenSaveDlgEvents_SinkHelper tmpSinkHelper = new IPTxShOpenSaveDlgEvents_SinkHelper();
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          tmpSinkHelper.m_OnFolderChangedDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShOpenSaveDlgEvents_SinkHelper tmp = (IPTxShOpenSaveDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            if(tmp.m_OnFolderChangedDelegate != null && tmp.m_OnFolderChangedDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// Form-close handlers follow the same cookie-per-sink lifecycle; removing the last sink of any
    /// event resets the shared state.
    /// </summary>
    public event IPTxShOpenSaveDlgEvents_OnFormCloseEventHandler OnFormClose
    {
      add
      {
        lock(this)
        {
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShOpenSaveDlgEvents_SinkHelper tmpSinkHelper = new IPTxShOpenSaveDlgEvents_SinkHelper();
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          tmpSinkHelper.m_OnFormCloseDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShOpenSaveDlgEvents_SinkHelper tmp = (IPTxShOpenSaveDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            if(tmp.m_OnFormCloseDelegate != null && tmp.m_OnFormCloseDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// The last of the six events. The next add after a full teardown reconnects through Init.
    /// </summary>
    public event IPTxShOpenSaveDlgEvents_OnFormShowEventHandler OnFormShow
    {
      add
      {
        lock(this)
        {
          if(m_ConnectionPoint == null) { Init(); }
          IPTxShOpenSaveDlgEvents_SinkHelper tmpSinkHelper = new IPTxShOpenSaveDlgEvents_SinkHelper();
          int cookie; m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
          tmpSinkHelper.m_dwCookie = cookie;
          tmpSinkHelper.m_OnFormShowDelegate = value;
          m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
      }
      remove
      {
        lock(this)
        {
          int cnt = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
          for(int i=0; i < cnt; i++)
          {
            IPTxShOpenSaveDlgEvents_SinkHelper tmp = (IPTxShOpenSaveDlgEvents_SinkHelper)m_aEventSinkHelpers[i];
            if(tmp.m_OnFormShowDelegate != null && tmp.m_OnFormShowDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i); m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
              if(cnt==1) { m_ConnectionPoint=null; m_aEventSinkHelpers=null; }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// Stores the container only; a failed cast throws here, before any event can be subscribed.
    /// </summary>
    public IPTxShOpenSaveDlgEvents_EventProvider(Object objIn)
    {
      m_ConnectionPointContainer = (UCOMIConnectionPointContainer)objIn;
    }

    public void Dispose()
    {
      // Same reflective finalize-then-suppress sequence as the folder-browse provider's Dispose.
      typeof(Object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null); GC.SuppressFinalize(this);
    }
  }


  /// <summary>
  /// This sink covers fourteen combo callbacks, including mouse and key events. It is structured
  /// like the dialog sinks: one cookie and a nullable delegate per callback. No provider for it
  /// appears here, so the code shown does not set these fields.
  /// </summary>
  [ClassInterface(ClassInterfaceType.None)]
  internal sealed class IPTxShComboEvents_SinkHelper : IPTxShComboEvents
  {
    public int m_dwCookie;
    public IPTxShComboEvents_OnBeforeAddItemEventHandler m_OnBeforeAddItemDelegate;
    public IPTxShComboEvents_OnSelEndCancelEventHandler m_OnSelEndCancelDelegate;
    public IPTxShComboEvents_OnSelEndOkEventHandler m_OnSelEndOkDelegate;
    public IPTxShComboEvents_OnCloseUpEventHandler m_OnCloseUpDelegate;
    public IPTxShComboEvents_OnDeleteItemEventHandler m_OnDeleteItemDelegate;
    public IPTxShComboEvents_OnAfterSelChangeEventHandler m_OnAfterSelChangeDelegate;
    public IPTxShComboEvents_OnMouseUpEventHandler m_OnMouseUpDelegate;
    public IPTxShComboEvents_OnMouseMoveEventHandler m_OnMouseMoveDelegate;
    public IPTxShComboEvents_OnMouseDownEventHandler m_OnMouseDownDelegate;
    public IPTxShComboEvents_OnKeyPressEventHandler m_OnKeyPressDelegate;
    public IPTxShComboEvents_OnKeyUpEventHandler m_OnKeyUpDelegate;
    public IPTxShComboEvents_OnKeyDownEventHandler m_OnKeyDownDelegate;
    public IPTxShComboEvents_OnDblClickEventHandler m_OnDblClickDelegate;
    public IPTxShComboEvents_OnClickEventHandler m_OnClickDelegate;
  
    /// <summary>
    /// CancelIt is passed by ref, so a value the handler assigns becomes visible to whatever called
    /// OnBeforeAddItem. When no delegate is set, CancelIt keeps the value it came in with.
    /// </summary>
    public void OnBeforeAddItem(IPTxShComboItem Item, ref bool CancelIt)
    {
      if(m_OnBeforeAddItemDelegate != null) { m_OnBeforeAddItemDelegate(Item, ref CancelIt); }
    }

    public void OnSelEndCancel()
    {
      if(m_OnSelEndCancelDelegate != null) { m_OnSelEndCancelDelegate(); }
    }

    public void OnSelEndOk()
    {
      if(m_OnSelEndOkDelegate != null) { m_OnSelEndOkDelegate(); }
    }

    public void OnCloseUp()
    {
      if(m_OnCloseUpDelegate != null) { m_OnCloseUpDelegate(); }
    }

    /// <summary>
    /// Forwards the item object unchanged; a null Item reaches the delegate as null.
    /// </summary>
    public void OnDeleteItem(IPTxShComboItem Item)
    {
      if(m_OnDeleteItemDelegate != null) { m_OnDeleteItemDelegate(Item); }
    }

    public void OnAfterSelChange()
    {
      if(m_OnAfterSelChangeDelegate != null) { m_OnAfterSelChangeDelegate(); }
    }

    /// <summary>
    /// The four mouse callbacks pass Button, shift and the coordinates through by value, so a
    /// handler cannot change them for the caller.
    /// </summary>
    public void OnMouseUp(short Button, short shift, float x, float y)
    {
      if(m_OnMouseUpDelegate != null) { m_OnMouseUpDelegate(Button, shift, x, y); }
    }

    public void OnMouseMove(short Button, short shift, float x, float y)
    {
      if(m_OnMouseMoveDelegate != null) { m_OnMouseMoveDelegate(Button, shift, x, y); }
    }

    public void OnMouseDown(short Button, short shift, float x, float y)
    {
      if(m_OnMouseDownDelegate != null) { m_OnMouseDownDelegate(Button, shift, x, y); }
    }

    /// <summary>
    /// KeyAscii is by ref, so a handler can replace the key value seen by the caller after this
    /// method returns.
    /// </summary>
    public void OnKeyPress(ref short KeyAscii)
    {
      if(m_OnKeyPressDelegate != null) { m_OnKeyPressDelegate(ref KeyAscii); }
    }

    /// <summary>
    /// Only keycode is by ref; shift is a copy, so handler changes to it are not returned.
    /// </summary>
    public void OnKeyUp(ref short keycode, short shift)
    {
      if(m_OnKeyUpDelegate != null) { m_OnKeyUpDelegate(ref keycode, shift); }
    }

    /// <summary>
    /// Same as OnKeyUp: a change to keycode returns to the caller, while shift stays input-only.
    /// </summary>
    public void OnKeyDown(ref short keycode, short shift)
    {
      if(m_OnKeyDownDelegate != null) { m_OnKeyDownDelegate(ref keycode, shift); }
    }

    public void OnDblClick()
    {
      // Parameterless callbacks like this one only forward when their delegate field is set.
      if(m_OnDblClickDelegate != null) { m_OnDblClickDelegate(); }
    }

    public void OnClick()
    {
      if(m_OnClickDelegate != null) { m_OnClickDelegate(); }
    }
  }
}
