/*
 * Exposes the Java class java/util/CurrencyData, resolved once when the type is initialized, as a
 * wrapper type with no callable methods of its own.
 */
using System;
using Caffeine.Jni;

namespace java.util {
	internal class CurrencyData : java.lang.Object {
		private static readonly JClass clazz = JClass.ForName("java/util/CurrencyData");
		protected CurrencyData(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public CurrencyData(JObject other) : base(other) {}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
	}
}
