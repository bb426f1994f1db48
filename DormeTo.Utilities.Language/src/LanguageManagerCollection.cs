using System;
using log4net;

namespace DormeTo.Utilities.Language
{
    /// <summary>
    /// Holds the language managers of the application domain, one per unique id.
    /// </summary>
    public sealed class LanguageManagerCollection : AbstractCollection<LanguageCollection>
    {
        /// <summary>
        /// Log writer
        /// </summary>
        private static ILog m_Logger = LogManager.GetLogger(typeof (LanguageManagerCollection));
        /// <summary>
        /// Singleton
        /// </summary>
        private static LanguageManagerCollection m_factory = new LanguageManagerCollection();
        /// <summary>
        /// Constructor is private.  This is facile by design.
        /// </summary>
        private LanguageManagerCollection()
        {
        }

        /// <summary>
        /// One lock object to serialize all access on this class.
        /// </summary>
        private static readonly object lockObj = new object();

        /// <summary>
        /// Get a new or existing LanguageManager - there is a single manager per unique id in the application domain.
        /// </summary>
        /// <param name="uniqueId"></param>
        /// <returns></returns>
        public static LanguageCollection GetCreateLanguageManager(string uniqueId)
        {
            // Creation and lookup happen under one lock so that two threads asking for the same id
            // cannot both add a manager.
            lock (lockObj)
            {
                // Ids match without regard to case, so "Main" and "main" share one manager.
                if (!m_factory.ContainsMember(uniqueId, StringComparison.OrdinalIgnoreCase))
                {
                    LanguageCollection mgr = new LanguageCollection(uniqueId);
                    mgr.LanguageChangedForFactory += mgr_LanguageChangedForFactory;
                    m_factory.Add(mgr);
                }
                // Indexed by the id just checked or added, so the lookup always finds a manager.
                return m_factory[uniqueId];
            }
        }

        /// <summary>
        /// Carries a language change from one manager to every other manager that has a language of
        /// the same name; managers without that language keep their current one.
        /// </summary>
        private static void mgr_LanguageChangedForFactory(object sender, LanguageChangedEventArgs e)
        {
            if (e.Language != null)
            {
                foreach (LanguageCollection mgr in m_factory)
                {
                    // The sender already switched, so it is skipped.
                    if (!mgr.Equals(sender))
                    {
                        if (mgr.ContainsMember(e.Language.Name, StringComparison.OrdinalIgnoreCase))
                        {
                            try
                            {
                                // CurrentLanguage has a private setter, so it is set through
                                // CommonUtilities.SetProperty. A failure on one manager is logged
                                // and the loop goes on to the rest.
                                CommonUtilities.SetProperty(mgr, "CurrentLanguage", mgr[e.Language.Name]);
                            }
                            catch(Exception ex1)
                            {
                                m_Logger.Error(ex1);
                            }
                        }
                    }
                }
            }
        }
    }
}
