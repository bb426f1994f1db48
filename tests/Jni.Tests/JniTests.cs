using System;
using Caffeine.Jni;
using Xunit;

namespace Jni.Tests
{
    public class JniTests
    {
        [Fact]
        public void JdkObjectsRoundTripThroughTheProxies()
        {
            var list = new java.util.ArrayList();
            list.add((java.lang.String)"alpha");
            list.add((java.lang.String)"beta");
            Assert.Equal(2, list.size());
            Assert.Equal("beta", (string)new java.lang.String(list.get(1)));

            // A typed Java array comes back as an array of the matching proxy type.
            var strings = list.toArray(new java.lang.String[0]);
            Assert.IsType<java.lang.String>(strings[0]);
            Assert.Equal("alpha", (string)(java.lang.String)strings[0]);

            var ex = Assert.Throws<JNIException>(() => list.get(5));
            Assert.Contains("IndexOutOfBoundsException", ex.Message);
            Assert.NotNull(ex.JThrowable);
        }
    }
}
