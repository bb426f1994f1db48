// Stand-in: Mono's System.Data.Entity (EF4) is built without its embedded resources (the EDM
// schema XSDs and the SqlClient provider manifest), so no ObjectContext can load its model.
// Register() answers the runtime's ResourceResolve requests from this assembly (provider
// manifest) and from the EntityFramework 6.4.4 package's EntityFramework.dll, which embeds the
// same schema files under the same names.
using System;
using System.IO;
using System.Linq;
using System.Reflection;

namespace EntityFrameworkResources
{
    public static class ResourceResolver
    {
        private static readonly object Lock = new object();
        private static bool m_Registered;
        private static Assembly m_EntityFramework;

        public static void Register()
        {
            lock (Lock)
            {
                if (m_Registered) return;
                AppDomain.CurrentDomain.ResourceResolve += OnResourceResolve;
                m_Registered = true;
            }
        }

        private static Assembly OnResourceResolve(object sender, ResolveEventArgs args)
        {
            Assembly own = typeof(ResourceResolver).Assembly;
            if (own.GetManifestResourceNames().Contains(args.Name)) return own;

            lock (Lock)
            {
                if (m_EntityFramework == null)
                {
                    // The original folder, not a shadow copy's, holds the package's EntityFramework.dll.
                    string path = Path.Combine(Path.GetDirectoryName(new Uri(own.CodeBase).LocalPath), "EntityFramework.dll");
                    if (!File.Exists(path)) path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EntityFramework.dll");
                    if (!File.Exists(path)) return null;
                    m_EntityFramework = Assembly.LoadFrom(path);
                }
            }
            return m_EntityFramework.GetManifestResourceNames().Contains(args.Name) ? m_EntityFramework : null;
        }
    }
}
