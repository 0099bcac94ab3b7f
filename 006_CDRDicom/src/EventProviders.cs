// The finalizers of the two event providers, which their Dispose also runs: unadvise every sink, release the point.
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace CDRDicom
{
    internal sealed partial class ICDRApplicationEvents_EventProvider
    {
        /// <summary>
        /// Holding the lock means two concurrent runs cannot both take the same connection point.
        /// The null check then makes any later run return at once.
        /// </summary>
        ~ICDRApplicationEvents_EventProvider()
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    return;
                }
                IConnectionPoint connectionPoint = m_ConnectionPoint;
                System.Collections.ArrayList sinkHelpers = m_aEventSinkHelpers;
                // Both fields are cleared before any Unadvise. Even when the loop below throws, a
                // later run finds nothing left to release.
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
                try
                {
                    foreach (ICDRApplicationEvents_SinkHelper sinkHelper in sinkHelpers)
                    {
                        connectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // An exception from any Unadvise or from the release is swallowed here, and it
                    // also skips the remaining sinks and the release.
                    Marshal.ReleaseComObject(connectionPoint);
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class IExamDocumentEvents_EventProvider
    {
        /// <summary>
        /// Same steps as the application events provider above, applied to the
        /// IExamDocumentEvents_SinkHelper cookies.
        /// </summary>
        ~IExamDocumentEvents_EventProvider()
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    return;
                }
                IConnectionPoint connectionPoint = m_ConnectionPoint;
                System.Collections.ArrayList sinkHelpers = m_aEventSinkHelpers;
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
                try
                {
                    foreach (IExamDocumentEvents_SinkHelper sinkHelper in sinkHelpers)
                    {
                        connectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(connectionPoint);
                }
                catch (Exception)
                {
                }
            }
        }
    }
}
