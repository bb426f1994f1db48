// Stand-in: namespaces of the Caffeine bridge that the proxies name in using directives but take no type from.
namespace Caffeine { internal static class NamespaceAnchor { } }
namespace Caffeine.Annotations { internal static class NamespaceAnchor { } }
namespace Caffeine.Exceptions { internal static class NamespaceAnchor { } }
namespace Caffeine.Extension { internal static class NamespaceAnchor { } }
namespace Caffeine.Logging { internal static class NamespaceAnchor { } }
namespace Caffeine.Mono.Internal { internal static class NamespaceAnchor { } }
namespace Caffeine.JniInternal { public class NativeInvocationArguments { } }
namespace Caffeine.Jni.Emulation { internal static class NamespaceAnchor { } }
namespace Caffeine.Jni.IO { internal static class NamespaceAnchor { } }
namespace Caffeine.Jni.Net { internal static class NamespaceAnchor { } }
namespace Caffeine.Jni.Runtime { internal static class NamespaceAnchor { } }
namespace Caffeine.Jni.Text { internal static class NamespaceAnchor { } }
namespace Caffeine.Jni.Time { internal static class NamespaceAnchor { } }
namespace Caffeine.Jni.Util { internal static class NamespaceAnchor { } }
namespace Caffeine.Jni.Util.Concurrent { internal static class NamespaceAnchor { } }
namespace Caffeine.Jni.Locale { internal static class NamespaceAnchor { } }
