using System;
using System.Collections.Generic;
using System.Reflection;
using DevExpress.XtraBars;

namespace JobManager
{
    /// <summary>
    /// Takes the ItemClick handlers off a bar item while its function is not allowed, so a hidden
    /// or disabled item cannot start it, and gives them back once it is allowed again.
    /// </summary>
    public static class EventSuppressor
    {
        private static readonly FieldInfo m_ItemClickField = typeof(BarItem).GetField("ItemClick", BindingFlags.Instance | BindingFlags.NonPublic);
        private static readonly Dictionary<BarItem, Delegate> m_Suppressed = new Dictionary<BarItem, Delegate>();

        public static void SuppressEvents(BarItem item, bool allowEvents)
        {
            lock (m_Suppressed)
            {
                Delegate handlers;
                if (allowEvents)
                {
                    if (m_Suppressed.TryGetValue(item, out handlers))
                    {
                        m_ItemClickField.SetValue(item, Delegate.Combine(handlers, (Delegate)m_ItemClickField.GetValue(item)));
                        m_Suppressed.Remove(item);
                    }
                }
                else
                {
                    handlers = (Delegate)m_ItemClickField.GetValue(item);
                    if (handlers != null)
                    {
                        m_Suppressed.TryGetValue(item, out Delegate earlier);
                        m_Suppressed[item] = Delegate.Combine(earlier, handlers);
                        m_ItemClickField.SetValue(item, null);
                    }
                }
            }
        }
    }
}
