/*
 * Wraps a Java reference as the .NET ZipConstants interface; it has no method handles, only the
 * class resolved once in the static constructor and exposed through JClass.
 */
using System;

#pragma warning disable 1591

namespace java.util.zip
{
    public sealed class ZipConstantsJNIImpl :
       global::java.lang.Object, global::java.util.zip.ZipConstants
    {
        private static readonly global::Caffeine.Jni.JClass clazz;

        static ZipConstantsJNIImpl()
        {
            clazz = global::Caffeine.Jni.JClass.ForName("java/util/zip/ZipConstants");
        }

        public ZipConstantsJNIImpl(global::Caffeine.Jni.JObject other) : base(other) { }

        public static global::Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

    } /* class ZipConstants */
}

#pragma warning restore 1591
