/*
 * Wraps a Java DOMImplementationLS so C# code can obtain DOM Load and Save serializers, inputs,
 * outputs and parsers. The static constructor resolves the Java interface and four method IDs.
 * Each factory method calls its ID on the wrapped object and returns the result in the matching
 * JNI wrapper class.
 */
using System;
using Caffeine.Jni;
using org.w3c.dom;

namespace org.w3c.dom.ls {
	public sealed class DOMImplementationLSJNIImpl : global::java.lang.Object, DOMImplementationLS {
		public DOMImplementationLSJNIImpl(JObject other) : base(other) { }

		static JMethod createLSSerializer_mid0;
		static JMethod createLSInput_mid1;
		static JMethod createLSOutput_mid2;
		static JMethod createLSParser_mid3;
		static DOMImplementationLSJNIImpl() {
			clazz = JClass.ForName("org/w3c/dom/ls/DOMImplementationLS");
			// Mode values for createLSParser's first argument, set as literal standard DOM LS
			// values rather than read from Java.
			MODE_SYNCHRONOUS = 1;
			MODE_ASYNCHRONOUS = 2;
			createLSSerializer_mid0 = clazz.GetMethod("createLSSerializer", "()Lorg/w3c/dom/ls/LSSerializer;");
			createLSInput_mid1 = clazz.GetMethod("createLSInput", "()Lorg/w3c/dom/ls/LSInput;");
			createLSOutput_mid2 = clazz.GetMethod("createLSOutput", "()Lorg/w3c/dom/ls/LSOutput;");
			createLSParser_mid3 = clazz.GetMethod("createLSParser", "(SLjava/lang/String;)Lorg/w3c/dom/ls/LSParser;");
		}

		private static readonly Caffeine.Jni.JClass clazz;
		public static JClass JClass {
			get {
				return clazz;
			}
		}

		// LSSerializer createLSSerializer()
		public LSSerializer createLSSerializer() {
			LSSerializerJNIImpl ret = 
				new LSSerializerJNIImpl(createLSSerializer_mid0.CallObject(this));
			return ret;
		}

		// LSInput createLSInput()
		public LSInput createLSInput() {
			LSInputJNIImpl ret = 
				new LSInputJNIImpl(createLSInput_mid1.CallObject(this));
			return ret;
		}

		// LSOutput createLSOutput()
		public LSOutput createLSOutput() {
			LSOutputJNIImpl ret = 
				new LSOutputJNIImpl(createLSOutput_mid2.CallObject(this));
			return ret;
		}

		/// <summary>
		/// arg0 is the parser mode, sent as the Java short that the "S" in the descriptor requires,
		/// for example MODE_SYNCHRONOUS (1). arg1 is passed straight through.
		/// </summary>
		public LSParser createLSParser(short arg0, global::java.lang.String arg1) {
			LSParser ret = 
				new LSParserJNIImpl(createLSParser_mid3.CallObject(this, arg0, arg1));
			return ret;
		}

		public static readonly short MODE_SYNCHRONOUS;

		public static readonly short MODE_ASYNCHRONOUS;
	}
}
