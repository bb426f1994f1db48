/*
 * Wraps a Java NavigableMap object reference so C# code can call its methods across JNI. The
 * static constructor looks up the Java interface once and resolves one method handle per wrapped
 * method, each keyed by name and JNI type descriptor. Every instance method then passes this
 * object and its arguments through the matching handle. Object results come back as a new wrapper
 * of the declared return type, while boolean, int and void results use the typed call directly.
 * The handles are read-only and shared by all instances, so an instance needs nothing beyond the
 * Java reference it holds.
 */
using Caffeine.Jni;

namespace java.util{

	/// <summary>
	/// Keeps no map data of its own, so each method only forwards to the Java object and reflects
	/// that object's state at the time of the call.
	/// </summary>
	public sealed class NavigableMapJNIImpl : java.lang.Object, NavigableMap{

		// Class and Method Ids
		private static readonly JClass clazz;

		/// <summary>
		/// Handles are numbered in the same order as the Method markers below. Overloads such as
		/// the two headMap forms get separate handles because JNI tells them apart only by
		/// descriptor.
		/// </summary>
		private static readonly JMethod firstEntry_mid0;
		private static readonly JMethod headMap_mid1;
		private static readonly JMethod headMap_mid2;
		private static readonly JMethod subMap_mid3;
		private static readonly JMethod subMap_mid4;
		private static readonly JMethod tailMap_mid5;
		private static readonly JMethod tailMap_mid6;
		private static readonly JMethod ceilingEntry_mid7;
		private static readonly JMethod ceilingKey_mid8;
		private static readonly JMethod descendingKeySet_mid9;
		private static readonly JMethod descendingMap_mid10;
		private static readonly JMethod floorEntry_mid11;
		private static readonly JMethod floorKey_mid12;
		private static readonly JMethod higherEntry_mid13;
		private static readonly JMethod higherKey_mid14;
		private static readonly JMethod lastEntry_mid15;
		private static readonly JMethod lowerEntry_mid16;
		private static readonly JMethod lowerKey_mid17;
		private static readonly JMethod navigableKeySet_mid18;
		private static readonly JMethod pollFirstEntry_mid19;
		private static readonly JMethod pollLastEntry_mid20;
		private static readonly JMethod values_mid21;
		private static readonly JMethod entrySet_mid22;
		private static readonly JMethod keySet_mid23;
		private static readonly JMethod comparator_mid24;
		private static readonly JMethod firstKey_mid25;
		private static readonly JMethod lastKey_mid26;
		private static readonly JMethod remove_mid27;
		private static readonly JMethod get_mid28;
		private static readonly JMethod put_mid29;
		private static readonly JMethod equals_mid30;
		private static readonly JMethod hashCode_mid31;
		private static readonly JMethod clear_mid32;
		private static readonly JMethod isEmpty_mid33;
		private static readonly JMethod size_mid34;
		private static readonly JMethod putAll_mid35;
		private static readonly JMethod containsKey_mid36;
		private static readonly JMethod containsValue_mid37;


		/// <summary>
		/// Runs once, before the class is first used. clazz must be assigned first because every
		/// GetMethod call below resolves against it. Each descriptor must match the Java signature
		/// exactly, return type included, since that is the only thing that tells overloads apart.
		/// </summary>
		static NavigableMapJNIImpl(){
			clazz = JClass.ForName("java/util/NavigableMap");

			firstEntry_mid0 = clazz.GetMethod("firstEntry", "()Ljava/util/Map$Entry;");
			// The Z after the key marks the boolean inclusive flag. This overload returns
			// NavigableMap, while the one-argument form on the next line returns SortedMap, which
			// is why their wrapper methods build different result types.
			headMap_mid1 = clazz.GetMethod("headMap", "(Ljava/lang/Object;Z)Ljava/util/NavigableMap;");
			headMap_mid2 = clazz.GetMethod("headMap", "(Ljava/lang/Object;)Ljava/util/SortedMap;");
			subMap_mid3 = clazz.GetMethod("subMap", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/util/SortedMap;");
			// The slots run key, flag, key, flag. So subMap(a, true, b, false) means from a
			// inclusive to b exclusive.
			subMap_mid4 = clazz.GetMethod("subMap", "(Ljava/lang/Object;ZLjava/lang/Object;Z)Ljava/util/NavigableMap;");
			tailMap_mid5 = clazz.GetMethod("tailMap", "(Ljava/lang/Object;)Ljava/util/SortedMap;");
			tailMap_mid6 = clazz.GetMethod("tailMap", "(Ljava/lang/Object;Z)Ljava/util/NavigableMap;");
			ceilingEntry_mid7 = clazz.GetMethod("ceilingEntry", "(Ljava/lang/Object;)Ljava/util/Map$Entry;");
			ceilingKey_mid8 = clazz.GetMethod("ceilingKey", "(Ljava/lang/Object;)Ljava/lang/Object;");
			descendingKeySet_mid9 = clazz.GetMethod("descendingKeySet", "()Ljava/util/NavigableSet;");
			descendingMap_mid10 = clazz.GetMethod("descendingMap", "()Ljava/util/NavigableMap;");
			floorEntry_mid11 = clazz.GetMethod("floorEntry", "(Ljava/lang/Object;)Ljava/util/Map$Entry;");
			floorKey_mid12 = clazz.GetMethod("floorKey", "(Ljava/lang/Object;)Ljava/lang/Object;");
			higherEntry_mid13 = clazz.GetMethod("higherEntry", "(Ljava/lang/Object;)Ljava/util/Map$Entry;");
			higherKey_mid14 = clazz.GetMethod("higherKey", "(Ljava/lang/Object;)Ljava/lang/Object;");
			lastEntry_mid15 = clazz.GetMethod("lastEntry", "()Ljava/util/Map$Entry;");
			lowerEntry_mid16 = clazz.GetMethod("lowerEntry", "(Ljava/lang/Object;)Ljava/util/Map$Entry;");
			lowerKey_mid17 = clazz.GetMethod("lowerKey", "(Ljava/lang/Object;)Ljava/lang/Object;");
			navigableKeySet_mid18 = clazz.GetMethod("navigableKeySet", "()Ljava/util/NavigableSet;");
			pollFirstEntry_mid19 = clazz.GetMethod("pollFirstEntry", "()Ljava/util/Map$Entry;");
			pollLastEntry_mid20 = clazz.GetMethod("pollLastEntry", "()Ljava/util/Map$Entry;");
			values_mid21 = clazz.GetMethod("values", "()Ljava/util/Collection;");
			entrySet_mid22 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
			keySet_mid23 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
			comparator_mid24 = clazz.GetMethod("comparator", "()Ljava/util/Comparator;");
			firstKey_mid25 = clazz.GetMethod("firstKey", "()Ljava/lang/Object;");
			lastKey_mid26 = clazz.GetMethod("lastKey", "()Ljava/lang/Object;");
			remove_mid27 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
			get_mid28 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
			put_mid29 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
			equals_mid30 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid31 = clazz.GetMethod("hashCode", "()I");
			clear_mid32 = clazz.GetMethod("clear", "()V");
			isEmpty_mid33 = clazz.GetMethod("isEmpty", "()Z");
			size_mid34 = clazz.GetMethod("size", "()I");
			putAll_mid35 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
			containsKey_mid36 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
			containsValue_mid37 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");
		}

		/// <summary>
		/// Adopts an existing Java reference. headMap, subMap, tailMap and descendingMap use it to
		/// wrap the navigable maps they get back.
		/// </summary>
		public NavigableMapJNIImpl(JObject other) : base(other){
		}

		/// <summary>
		/// Returns the shared class handle resolved in the static constructor, the same one every
		/// method handle came from.
		/// </summary>
		public static JClass JClass{
			get{
				return clazz;
			}
		}


//Method: 0
		public Map_Entry firstEntry(){
			// The Java result is wrapped as Map_EntryJNIImpl with no check in between. lastEntry
			// and the ceiling, floor, higher and lower entry methods follow the same pattern.
			Map_EntryJNIImpl __returnValue = new Map_EntryJNIImpl(
					firstEntry_mid0.CallObject(this)
			);
			return __returnValue;
		}
//Method: 1
		public NavigableMap headMap(java.lang.Object arg0, bool arg1){
			// Arguments go in descriptor order: the key first, then the boolean inclusive flag.
			NavigableMapJNIImpl __returnValue = new NavigableMapJNIImpl(
					headMap_mid1.CallObject(this
					, arg0
					, arg1
					)
			);
			return __returnValue;
		}
//Method: 2
		public SortedMap headMap(java.lang.Object arg0){
			// The single-argument overload resolves to the Java method that returns SortedMap, so
			// the result is wrapped as SortedMapJNIImpl and not as a navigable map.
			SortedMapJNIImpl __returnValue = new SortedMapJNIImpl(
					headMap_mid2.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 3
		public SortedMap subMap(java.lang.Object arg0, java.lang.Object arg1){
			SortedMapJNIImpl __returnValue = new SortedMapJNIImpl(
					subMap_mid3.CallObject(this
					, arg0
					, arg1
					)
			);
			return __returnValue;
		}
//Method: 4
		public NavigableMap subMap(java.lang.Object arg0, bool arg1, java.lang.Object arg2, bool arg3){
			// The argument order must follow the four-slot descriptor, because swapping the two
			// bool values changes which bound is inclusive.
			NavigableMapJNIImpl __returnValue = new NavigableMapJNIImpl(
					subMap_mid4.CallObject(this
					, arg0
					, arg1
					, arg2
					, arg3
					)
			);
			return __returnValue;
		}
//Method: 5
		public SortedMap tailMap(java.lang.Object arg0){
			SortedMapJNIImpl __returnValue = new SortedMapJNIImpl(
					tailMap_mid5.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 6
		public NavigableMap tailMap(java.lang.Object arg0, bool arg1){
			NavigableMapJNIImpl __returnValue = new NavigableMapJNIImpl(
					tailMap_mid6.CallObject(this
					, arg0
					, arg1
					)
			);
			return __returnValue;
		}
//Method: 7
		public Map_Entry ceilingEntry(java.lang.Object arg0){
			Map_EntryJNIImpl __returnValue = new Map_EntryJNIImpl(
					ceilingEntry_mid7.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 8
		public java.lang.Object ceilingKey(java.lang.Object arg0){
			// Keys come back as plain java.lang.Object wrappers, so callers must convert them to a
			// more specific type themselves.
			java.lang.Object __returnValue = new java.lang.Object(
					ceilingKey_mid8.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 9
		public NavigableSet descendingKeySet(){
			// descendingKeySet and navigableKeySet both wrap their results as NavigableSetJNIImpl.
			// keySet and entrySet use SetJNIImpl because their descriptors return Set.
			NavigableSetJNIImpl __returnValue = new NavigableSetJNIImpl(
					descendingKeySet_mid9.CallObject(this)
			);
			return __returnValue;
		}
//Method: 10
		public NavigableMap descendingMap(){
			NavigableMapJNIImpl __returnValue = new NavigableMapJNIImpl(
					descendingMap_mid10.CallObject(this)
			);
			return __returnValue;
		}
//Method: 11
		public Map_Entry floorEntry(java.lang.Object arg0){
			Map_EntryJNIImpl __returnValue = new Map_EntryJNIImpl(
					floorEntry_mid11.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 12
		public java.lang.Object floorKey(java.lang.Object arg0){
			java.lang.Object __returnValue = new java.lang.Object(
					floorKey_mid12.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 13
		public Map_Entry higherEntry(java.lang.Object arg0){
			Map_EntryJNIImpl __returnValue = new Map_EntryJNIImpl(
					higherEntry_mid13.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 14
		public java.lang.Object higherKey(java.lang.Object arg0){
			java.lang.Object __returnValue = new java.lang.Object(
					higherKey_mid14.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 15
		public Map_Entry lastEntry(){
			Map_EntryJNIImpl __returnValue = new Map_EntryJNIImpl(
					lastEntry_mid15.CallObject(this)
			);
			return __returnValue;
		}
//Method: 16
		public Map_Entry lowerEntry(java.lang.Object arg0){
			Map_EntryJNIImpl __returnValue = new Map_EntryJNIImpl(
					lowerEntry_mid16.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 17
		public java.lang.Object lowerKey(java.lang.Object arg0){
			java.lang.Object __returnValue = new java.lang.Object(
					lowerKey_mid17.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 18
		public NavigableSet navigableKeySet(){
			NavigableSetJNIImpl __returnValue = new NavigableSetJNIImpl(
					navigableKeySet_mid18.CallObject(this)
			);
			return __returnValue;
		}
//Method: 19
		public Map_Entry pollFirstEntry(){
			// Unlike firstEntry, the Java method this calls also removes the entry, so it changes
			// what size and isEmpty report afterwards. pollLastEntry does the same for the last
			// entry.
			Map_EntryJNIImpl __returnValue = new Map_EntryJNIImpl(
					pollFirstEntry_mid19.CallObject(this)
			);
			return __returnValue;
		}
//Method: 20
		public Map_Entry pollLastEntry(){
			Map_EntryJNIImpl __returnValue = new Map_EntryJNIImpl(
					pollLastEntry_mid20.CallObject(this)
			);
			return __returnValue;
		}
//Method: 21
		public Collection values(){
			// Wrapped as CollectionJNIImpl because the descriptor declares java/util/Collection as
			// the return type.
			CollectionJNIImpl __returnValue = new CollectionJNIImpl(
					values_mid21.CallObject(this)
			);
			return __returnValue;
		}
//Method: 22
		public Set entrySet(){
			SetJNIImpl __returnValue = new SetJNIImpl(
					entrySet_mid22.CallObject(this)
			);
			return __returnValue;
		}
//Method: 23
		public Set keySet(){
			SetJNIImpl __returnValue = new SetJNIImpl(
					keySet_mid23.CallObject(this)
			);
			return __returnValue;
		}
//Method: 24
		public Comparator comparator(){
			// The Java comparator is wrapped as ComparatorJNIImpl, following the declared return
			// type in the descriptor.
			ComparatorJNIImpl __returnValue = new ComparatorJNIImpl(
					comparator_mid24.CallObject(this)
			);
			return __returnValue;
		}
//Method: 25
		public java.lang.Object firstKey(){
			java.lang.Object __returnValue = new java.lang.Object(
					firstKey_mid25.CallObject(this)
			);
			return __returnValue;
		}
//Method: 26
		public java.lang.Object lastKey(){
			java.lang.Object __returnValue = new java.lang.Object(
					lastKey_mid26.CallObject(this)
			);
			return __returnValue;
		}
//Method: 27
		public java.lang.Object remove(java.lang.Object arg0){
			// remove, get and put all return the Java value as a plain java.lang.Object wrapper.
			// put passes the key first and the value second, matching its two-Object descriptor.
			java.lang.Object __returnValue = new java.lang.Object(
					remove_mid27.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 28
		public java.lang.Object get(java.lang.Object arg0){
			java.lang.Object __returnValue = new java.lang.Object(
					get_mid28.CallObject(this
					, arg0
					)
			);
			return __returnValue;
		}
//Method: 29
		public java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1){
			java.lang.Object __returnValue = new java.lang.Object(
					put_mid29.CallObject(this
					, arg0
					, arg1
					)
			);
			return __returnValue;
		}
//Method: 30
		public bool equals(java.lang.Object arg0){
			// equals, hashCode, isEmpty and size return the Java primitive directly, and no
			// wrapper object is created.
			bool __returnValue = equals_mid30.CallBoolean(this
					, arg0
				);
			return __returnValue;
		}
//Method: 31
		public int hashCode(){
			int __returnValue = hashCode_mid31.CallInt(this);
			return __returnValue;
		}
//Method: 32
		public void clear(){
			// Empties the Java map, so later isEmpty calls return true and size returns 0 on the
			// same object.
			clear_mid32.CallVoid(this);
		}
//Method: 33
		public bool isEmpty(){
			bool __returnValue = isEmpty_mid33.CallBoolean(this);
			return __returnValue;
		}
//Method: 34
		public int size(){
			int __returnValue = size_mid34.CallInt(this);
			return __returnValue;
		}
//Method: 35
		public void putAll(Map arg0){
			// The Map argument is passed as it is, to fill the single java/util/Map slot in the
			// descriptor.
			putAll_mid35.CallVoid(this
					, arg0
				);
		}
//Method: 36
		public bool containsKey(java.lang.Object arg0){
			// containsKey and containsValue return the Java boolean unchanged.
			bool __returnValue = containsKey_mid36.CallBoolean(this
					, arg0
				);
			return __returnValue;
		}
//Method: 37
		public bool containsValue(java.lang.Object arg0){
			bool __returnValue = containsValue_mid37.CallBoolean(this
					, arg0
				);
			return __returnValue;
		}
	}
}
