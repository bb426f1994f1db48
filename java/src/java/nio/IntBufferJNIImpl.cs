using Caffeine.Jni;
using Caffeine.Extension;
namespace java.nio {
}
