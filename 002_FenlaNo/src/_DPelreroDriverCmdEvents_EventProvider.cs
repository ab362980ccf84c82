namespace FenlaNo
{

    internal sealed partial class _DPelreroDriverCmdEvents_EventProvider
    {
        /// <summary>
        /// The finalization cleanup that Dispose runs at once. Where Init never ran there is no
        /// connection point and nothing to release.
        /// </summary>
        public void Finalize()
            {
            if (m_ConnectionPoint == null)
            {
                return;
            }
            // Each sink helper holds the cookie its connection was given, and Unadvise needs that
            // same value to detach it.
            foreach (_DPelreroDriverCmdEvents_SinkHelper helper in m_aEventSinkHelpers)
            {
                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            }
            m_aEventSinkHelpers = null;
            m_ConnectionPoint = null;
            }

    }

}
