/*
 * Presents a Java object as an AttributedCharacterIterator by forwarding each interface call over
 * JNI to the Java method of the same name. The static constructor resolves the class and one
 * handle per Java overload before any member runs, and every instance shares these handles. An
 * instance holds only the Java reference given to its constructor. Each call packs its arguments
 * into an object array in Java parameter order and uses the typed Call variant that matches the
 * descriptor's return code. Object results are wrapped in a matching wrapper type.
 */
using System;

namespace java.text{
	using Object = java.lang.Object;
	using Set = java.util.Set;
	using Map = java.util.Map;
	using Cloneable = java.lang.Cloneable;
	public sealed class AttributedCharacterIteratorJNIImpl : java.lang.Object, AttributedCharacterIterator, CharacterIterator, Cloneable {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod getAttributes_mid0;
		private static readonly Caffeine.Jni.JMethod getAttribute_mid1;
		private static readonly Caffeine.Jni.JMethod getAllAttributeKeys_mid2;
		private static readonly Caffeine.Jni.JMethod getRunLimit_mid3;
		private static readonly Caffeine.Jni.JMethod getRunLimit_mid4;
		private static readonly Caffeine.Jni.JMethod getRunLimit_mid5;
		private static readonly Caffeine.Jni.JMethod getRunStart_mid6;
		private static readonly Caffeine.Jni.JMethod getRunStart_mid7;
		private static readonly Caffeine.Jni.JMethod getRunStart_mid8;
		private static readonly Caffeine.Jni.JMethod clone_mid9;
		private static readonly Caffeine.Jni.JMethod next_mid10;
		private static readonly Caffeine.Jni.JMethod previous_mid11;
		private static readonly Caffeine.Jni.JMethod current_mid12;
		private static readonly Caffeine.Jni.JMethod getIndex_mid13;
		private static readonly Caffeine.Jni.JMethod last_mid14;
		private static readonly Caffeine.Jni.JMethod first_mid15;
		private static readonly Caffeine.Jni.JMethod getBeginIndex_mid16;
		private static readonly Caffeine.Jni.JMethod getEndIndex_mid17;
		private static readonly Caffeine.Jni.JMethod setIndex_mid18;
		/// <summary>
		/// Descriptors use JVM codes: "(I)C" for setIndex means one int in and a char out. Each
		/// name and descriptor pair must match a Java method exactly, because together they select
		/// the overload.
		/// </summary>
		static AttributedCharacterIteratorJNIImpl() {
			clazz = Caffeine.Jni.JClass.ForName("java/text/AttributedCharacterIterator");
			getAttributes_mid0 = clazz.GetMethod("getAttributes", "()Ljava/util/Map;");
			getAttribute_mid1 = clazz.GetMethod("getAttribute", "(Ljava/text/AttributedCharacterIterator$Attribute;)Ljava/lang/Object;");
			getAllAttributeKeys_mid2 = clazz.GetMethod("getAllAttributeKeys", "()Ljava/util/Set;");
			getRunLimit_mid3 = clazz.GetMethod("getRunLimit", "(Ljava/util/Set;)I");
			getRunLimit_mid4 = clazz.GetMethod("getRunLimit", "(Ljava/text/AttributedCharacterIterator$Attribute;)I");
			getRunLimit_mid5 = clazz.GetMethod("getRunLimit", "()I");
			getRunStart_mid6 = clazz.GetMethod("getRunStart", "()I");
			getRunStart_mid7 = clazz.GetMethod("getRunStart", "(Ljava/text/AttributedCharacterIterator$Attribute;)I");
			getRunStart_mid8 = clazz.GetMethod("getRunStart", "(Ljava/util/Set;)I");
			clone_mid9 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
			next_mid10 = clazz.GetMethod("next", "()C");
			previous_mid11 = clazz.GetMethod("previous", "()C");
			current_mid12 = clazz.GetMethod("current", "()C");
			getIndex_mid13 = clazz.GetMethod("getIndex", "()I");
			last_mid14 = clazz.GetMethod("last", "()C");
			first_mid15 = clazz.GetMethod("first", "()C");
			getBeginIndex_mid16 = clazz.GetMethod("getBeginIndex", "()I");
			getEndIndex_mid17 = clazz.GetMethod("getEndIndex", "()I");
			setIndex_mid18 = clazz.GetMethod("setIndex", "(I)C");
		}
		/// <summary>
		/// Wraps an existing Java reference instead of creating a Java object. This is how the
		/// results of clone, and of DecimalFormat.formatToCharacterIterator, become iterators.
		/// </summary>
		public AttributedCharacterIteratorJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}

		/// <summary>
		/// The returned Java map is wrapped in MapJNIImpl rather than a plain Object, so it can be
		/// used as a Map.
		/// </summary>
		public Map getAttributes() {
			return new java.util.MapJNIImpl(getAttributes_mid0.CallObject(this, new object[]{}));
		}

		public Object getAttribute(AttributedCharacterIterator_Attribute arg0) {
			return new Object(getAttribute_mid1.CallObject(this, new object[]{arg0}));
		}

		public Set getAllAttributeKeys() {
			return new java.util.SetJNIImpl(getAllAttributeKeys_mid2.CallObject(this, new object[]{}));
		}

		public int getRunLimit(Set arg0) {
			return getRunLimit_mid3.CallInt(this, new object[]{arg0});
		}

		public int getRunLimit(AttributedCharacterIterator_Attribute arg0) {
			return getRunLimit_mid4.CallInt(this, new object[]{arg0});
		}

		public int getRunLimit() {
			return getRunLimit_mid5.CallInt(this, new object[]{});
		}

		public int getRunStart() {
			return getRunStart_mid6.CallInt(this, new object[]{});
		}

		public int getRunStart(AttributedCharacterIterator_Attribute arg0) {
			return getRunStart_mid7.CallInt(this, new object[]{arg0});
		}

		public int getRunStart(Set arg0) {
			return getRunStart_mid8.CallInt(this, new object[]{arg0});
		}

		/// <summary>
		/// Unlike getAttribute, the copy is wrapped as this iterator type, so the result can be
		/// cast back to AttributedCharacterIterator.
		/// </summary>
		public Object clone() {
			return new AttributedCharacterIteratorJNIImpl(clone_mid9.CallObject(this, new object[]{}));
		}

		public char next() {
			return next_mid10.CallChar(this, new object[]{});
		}

		public char previous() {
			return previous_mid11.CallChar(this, new object[]{});
		}

		public char current() {
			return current_mid12.CallChar(this, new object[]{});
		}

		public int getIndex() {
			return getIndex_mid13.CallInt(this, new object[]{});
		}

		public char last() {
			return last_mid14.CallChar(this, new object[]{});
		}

		public char first() {
			return first_mid15.CallChar(this, new object[]{});
		}

		public int getBeginIndex() {
			return getBeginIndex_mid16.CallInt(this, new object[]{});
		}

		public int getEndIndex() {
			return getEndIndex_mid17.CallInt(this, new object[]{});
		}

		public char setIndex(int arg0) {
			return setIndex_mid18.CallChar(this, new object[]{arg0});
		}

	}
}
