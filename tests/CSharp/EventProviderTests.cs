using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.Serialization;
using welrelix.scpax.interop;
using Xunit;

namespace Scpax.Tests
{
    public class EventProviderTests
    {
        /// <summary>
        /// W1: each _Event interface's provider (as ComEventInterface names it) takes a handler removed
        /// before any was added, when its sink list is still null, as a no-op.
        /// </summary>
        [Fact]
        public void RemovingAHandlerBeforeAnyWasAddedChangesNothing()
        {
            int removed = 0;
            foreach (var events in typeof(IPTxGroupEvents_Event).Assembly.GetTypes())
            {
                var join = events.GetCustomAttribute<ComEventInterfaceAttribute>();
                if (join == null) continue;
                object provider = FormatterServices.GetUninitializedObject(join.EventProvider);
                foreach (EventInfo e in events.GetEvents())
                {
                    e.RemoveEventHandler(provider, null);
                    removed++;
                }
            }
            Assert.Equal(77, removed);
        }
    }
}
