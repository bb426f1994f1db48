/*
 * Presents a Java object through the Wrapper interface by forwarding unwrap and isWrapperFor over
 * JNI. It uses class and method handles that the static constructor resolves once and that every
 * instance shares.
 */
using System;

namespace java.sql{
	using Object = java.lang.Object;
	using Class = java.lang.Class;
	public sealed class WrapperJNIImpl : java.lang.Object, Wrapper {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod unwrap_mid0;
		private static readonly Caffeine.Jni.JMethod isWrapperFor_mid1;
		static WrapperJNIImpl() {
			clazz = Caffeine.Jni.JClass.ForName("java/sql/Wrapper");
			unwrap_mid0 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
			isWrapperFor_mid1 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
		}
		public WrapperJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}

		/// <summary>
		/// The result is wrapped as a plain Object, whatever class is asked for.
		/// </summary>
		public Object unwrap(Class arg0) {
			return new Object(unwrap_mid0.CallObject(this, new object[]{arg0}));
		}

		public bool isWrapperFor(Class arg0) {
			return isWrapperFor_mid1.CallBoolean(this, new object[]{arg0});
		}

	}
}
