/*
 * Wraps Java's java.net.CacheResponse for .NET code through JNI. An abstract base mirrors the Java
 * abstract class, and a sealed subclass implements its two abstract methods by calling the Java
 * methods on a wrapped Java object. Each class looks up the Java class and its method IDs once, in
 * its static constructor, before any instance is used.
 */
using System;
using Caffeine.Jni;

namespace java.net {
    public abstract class CacheResponse : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        protected CacheResponse(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)  {}
        /// <summary>
        /// Creates a new Java object through the no-argument constructor, which was looked up by
        /// its "()V" descriptor.
        /// </summary>
        public CacheResponse() : base(ctor0, new object[]{} ) {}
        public CacheResponse(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        private static readonly Caffeine.Jni.JMethod getHeaders_mid0;
        private static readonly Caffeine.Jni.JMethod getBody_mid1;
        static CacheResponse() {
            clazz = Caffeine.Jni.JClass.ForName("java/net/CacheResponse");
            ctor0 = clazz.GetConstructor("()V");
            getHeaders_mid0 = clazz.GetMethod("getHeaders", "()Ljava/util/Map;");
            getBody_mid1 = clazz.GetMethod("getBody", "()Ljava/io/InputStream;");
        }
        public abstract java.util.Map getHeaders();
        public abstract java.io.InputStream getBody();
    }

    public sealed class CacheResponseJNIImpl : CacheResponse {
        private static readonly JClass clazz;
        public CacheResponseJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        private static readonly Caffeine.Jni.JMethod getHeaders_mid0;
        private static readonly Caffeine.Jni.JMethod getBody_mid1;
        static CacheResponseJNIImpl() {
            // Resolves IDs against the same java/net/CacheResponse class and descriptors as the
            // base class.
            clazz = Caffeine.Jni.JClass.ForName("java/net/CacheResponse");
            getHeaders_mid0 = clazz.GetMethod("getHeaders", "()Ljava/util/Map;");
            getBody_mid1 = clazz.GetMethod("getBody", "()Ljava/io/InputStream;");
        }
        public override java.util.Map getHeaders() {
            // Calls the Java getHeaders on the wrapped object and wraps the returned Java
            // reference as a MapJNIImpl.
            java.util.Map ret = new java.util.MapJNIImpl(getHeaders_mid0.CallObject(this));
            return ret;
        }
        public override java.io.InputStream getBody() {
            java.io.InputStream ret = new java.io.InputStreamJNIImpl(getBody_mid1.CallObject(this));
            return ret;
        }
    }
}
