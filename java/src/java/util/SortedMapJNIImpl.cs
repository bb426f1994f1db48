/*
 * Exposes a Java SortedMap object to C# through JNI. The static constructor resolves the
 * java/util/SortedMap interface and one method handle per operation, and each C# method forwards
 * its arguments to the matching handle with this object as the receiver. Primitive results (bool,
 * int) are returned as is. Object results are wrapped in a new proxy on each call: views in
 * CollectionJNIImpl or SetJNIImpl, range maps in SortedMapJNIImpl, and keys and values in plain
 * java.lang.Object. The handles are static and shared by every instance, so the lookups happen
 * once, before any instance exists.
 */
using System;
using Caffeine.Jni;

namespace java.util {
	/// <summary>
	/// Sealed and built only from an existing JObject, so an instance always stands for a map
	/// object that already exists on the Java side.
	/// </summary>
	public sealed class SortedMapJNIImpl : java.lang.Object, Map, SortedMap {
		private static readonly JClass clazz;
		/// <summary>
		/// The numeric suffix only keeps the field names unique. Each wrapper method picks its
		/// handle by field, so a handle must match the descriptor of the method that uses it.
		/// </summary>
		private static readonly JMethod values_mid0;
		private static readonly JMethod entrySet_mid1;
		private static readonly JMethod keySet_mid2;
		private static readonly JMethod comparator_mid3;
		private static readonly JMethod firstKey_mid4;
		private static readonly JMethod headMap_mid5;
		private static readonly JMethod lastKey_mid6;
		private static readonly JMethod subMap_mid7;
		private static readonly JMethod tailMap_mid8;
		private static readonly JMethod remove_mid9;
		private static readonly JMethod get_mid10;
		private static readonly JMethod put_mid11;
		private static readonly JMethod equals_mid12;
		private static readonly JMethod hashCode_mid13;
		private static readonly JMethod clear_mid14;
		private static readonly JMethod isEmpty_mid15;
		private static readonly JMethod size_mid16;
		private static readonly JMethod putAll_mid17;
		private static readonly JMethod containsKey_mid18;
		private static readonly JMethod containsValue_mid19;
		/// <summary>
		/// Runs once before the type is first used, so every handle below is set before any wrapper
		/// method can call it. Each descriptor lists the parameter types in parentheses, followed
		/// by the return type.
		/// </summary>
		static SortedMapJNIImpl() {
			clazz = JClass.ForName("java/util/SortedMap");
			values_mid0 = clazz.GetMethod("values", "()Ljava/util/Collection;");
			entrySet_mid1 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
			keySet_mid2 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
			comparator_mid3 = clazz.GetMethod("comparator", "()Ljava/util/Comparator;");
			firstKey_mid4 = clazz.GetMethod("firstKey", "()Ljava/lang/Object;");
			// headMap, subMap and tailMap all return SortedMap, which is why their results are
			// wrapped back in this same proxy class.
			headMap_mid5 = clazz.GetMethod("headMap", "(Ljava/lang/Object;)Ljava/util/SortedMap;");
			lastKey_mid6 = clazz.GetMethod("lastKey", "()Ljava/lang/Object;");
			subMap_mid7 = clazz.GetMethod("subMap", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/util/SortedMap;");
			tailMap_mid8 = clazz.GetMethod("tailMap", "(Ljava/lang/Object;)Ljava/util/SortedMap;");
			remove_mid9 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
			get_mid10 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
			put_mid11 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
			equals_mid12 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid13 = clazz.GetMethod("hashCode", "()I");
			clear_mid14 = clazz.GetMethod("clear", "()V");
			isEmpty_mid15 = clazz.GetMethod("isEmpty", "()Z");
			size_mid16 = clazz.GetMethod("size", "()I");
			putAll_mid17 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
			containsKey_mid18 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
			containsValue_mid19 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
		}

		/// <summary>
		/// Adopts an existing Java reference; no Java constructor is invoked here, since an
		/// interface has none.
		/// </summary>
		public SortedMapJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public Collection values() {
			// A new wrapper is created on every call, so two calls give distinct C# objects even
			// if Java hands back the same view.
			CollectionJNIImpl returnValue = new CollectionJNIImpl(values_mid0.CallObject(this));
			return returnValue;
		}
		public Set entrySet() {
			SetJNIImpl returnValue = new SetJNIImpl(entrySet_mid1.CallObject(this));
			return returnValue;
		}
		public Set keySet() {
			SetJNIImpl returnValue = new SetJNIImpl(keySet_mid2.CallObject(this));
			return returnValue;
		}
		public Comparator comparator() {
			ComparatorJNIImpl returnValue = new ComparatorJNIImpl(comparator_mid3.CallObject(this));
			return returnValue;
		}
		public java.lang.Object firstKey() {
			// The key comes back untyped, so callers convert the java.lang.Object wrapper
			// themselves; lastKey, get, remove and put behave the same way.
			java.lang.Object returnValue = new java.lang.Object(firstKey_mid4.CallObject(this));
			return returnValue;
		}
		public SortedMap headMap(java.lang.Object arg0) {
			SortedMapJNIImpl returnValue = new SortedMapJNIImpl(headMap_mid5.CallObject(this, arg0));
			return returnValue;
		}
		public java.lang.Object lastKey() {
			java.lang.Object returnValue = new java.lang.Object(lastKey_mid6.CallObject(this));
			return returnValue;
		}
		public SortedMap subMap(java.lang.Object arg0, java.lang.Object arg1) {
			// Arguments are passed in order: subMap(a, b) calls the Java subMap with a as the
			// first key and b as the second, and the returned range is wrapped in a fresh
			// SortedMapJNIImpl.
			SortedMapJNIImpl returnValue = new SortedMapJNIImpl(subMap_mid7.CallObject(this, arg0, arg1));
			return returnValue;
		}
		public SortedMap tailMap(java.lang.Object arg0) {
			SortedMapJNIImpl returnValue = new SortedMapJNIImpl(tailMap_mid8.CallObject(this, arg0));
			return returnValue;
		}
		public java.lang.Object remove(java.lang.Object arg0) {
			java.lang.Object returnValue = new java.lang.Object(remove_mid9.CallObject(this, arg0));
			return returnValue;
		}
		public java.lang.Object get(java.lang.Object arg0) {
			java.lang.Object returnValue = new java.lang.Object(get_mid10.CallObject(this, arg0));
			return returnValue;
		}
		public java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1) {
			// The result is whatever the Java put returns, the key's previous value, wrapped as an
			// untyped java.lang.Object.
			java.lang.Object returnValue = new java.lang.Object(put_mid11.CallObject(this, arg0, arg1));
			return returnValue;
		}
		public bool equals(java.lang.Object arg0) {
			// Boolean and int results are read directly through CallBoolean and CallInt and need
			// no wrapper.
			bool returnValue = equals_mid12.CallBoolean(this, arg0);
			return returnValue;
		}
		public int hashCode() {
			int returnValue = hashCode_mid13.CallInt(this);
			return returnValue;
		}
		public void clear() {
			clear_mid14.CallVoid(this);
		}
		public bool isEmpty() {
			bool returnValue = isEmpty_mid15.CallBoolean(this);
			return returnValue;
		}
		public int size() {
			int returnValue = size_mid16.CallInt(this);
			return returnValue;
		}
		public void putAll(Map arg0) {
			// The map argument is handed to Java as given; no conversion or copying of entries
			// happens on the C# side.
			putAll_mid17.CallVoid(this, arg0);
		}
		public bool containsKey(java.lang.Object arg0) {
			bool returnValue = containsKey_mid18.CallBoolean(this, arg0);
			return returnValue;
		}
		public bool containsValue(java.lang.Object arg0) {
			bool returnValue = containsValue_mid19.CallBoolean(this, arg0);
			return returnValue;
		}
	}
}
