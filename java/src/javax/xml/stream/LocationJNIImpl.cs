/*
 * Proxies a Java javax.xml.stream.Location object, exposing its line number, column number and
 * character offset as ints and its public and system identifiers as java.lang.String wrappers. The
 * static constructor resolves the handles once on the interface, and each getter calls its own
 * handle on the wrapped reference.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.stream {
	public sealed class LocationJNIImpl : java.lang.Object, Location {
		private static readonly JClass clazz;
		private static readonly JMethod getLineNumber_mid0;
		private static readonly JMethod getCharacterOffset_mid1;
		private static readonly JMethod getPublicId_mid2;
		private static readonly JMethod getSystemId_mid3;
		private static readonly JMethod getColumnNumber_mid4;
		static LocationJNIImpl() {
			clazz = JClass.ForName("javax/xml/stream/Location");
			getLineNumber_mid0 = clazz.GetMethod("getLineNumber", "()I");
			getCharacterOffset_mid1 = clazz.GetMethod("getCharacterOffset", "()I");
			getPublicId_mid2 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
			getSystemId_mid3 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
			getColumnNumber_mid4 = clazz.GetMethod("getColumnNumber", "()I");
		}

		public LocationJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public int getLineNumber() {
			// Ints come straight from CallInt with no wrapper, and the Java values pass through
			// unchanged, including any negative value the Java side uses when a position is
			// unknown.
			int returnValue = getLineNumber_mid0.CallInt(this);
			return returnValue;
		}
		public int getCharacterOffset() {
			int returnValue = getCharacterOffset_mid1.CallInt(this);
			return returnValue;
		}
		public java.lang.String getPublicId() {
			java.lang.String returnValue = new java.lang.String(getPublicId_mid2.CallObject(this));
			return returnValue;
		}
		public java.lang.String getSystemId() {
			java.lang.String returnValue = new java.lang.String(getSystemId_mid3.CallObject(this));
			return returnValue;
		}
		public int getColumnNumber() {
			int returnValue = getColumnNumber_mid4.CallInt(this);
			return returnValue;
		}
	}
}
