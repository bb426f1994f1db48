/*
 * Exposes the static helpers of the Java class java.util.Collections to C# through JNI. The static
 * constructor looks that class up once and resolves each listed method by name and signature into
 * a readonly JMethod field. Each public static wrapper reads its field and invokes the Java method
 * with a null receiver, because the targets are static. It then either returns a primitive result
 * as is or wraps the returned object reference in a C# proxy type such as ListJNIImpl or
 * SetJNIImpl. Overloads share a Java name and differ only in the signature string resolved for
 * them.
 */
namespace java.util
{
	using Caffeine.Jni;
public class Collections : global::java.lang.Object {
/// <summary>
/// Handle to java/util/Collections. It is set only in the static constructor and is shared by all
/// the method lookups below and by the JClass property.
/// </summary>
static readonly JClass clazz;
/// <summary>
/// C# runs this once, before the first use of any static member of the class, so every wrapper
/// finds its handle already filled in. The class must be looked up first, since each
/// GetStaticMethod call goes through clazz.
/// </summary>
static Collections() {
clazz = JClass.ForName("java/util/Collections");
min_mid0 = clazz.GetStaticMethod("min","(Ljava/util/Collection;Ljava/util/Comparator;)Ljava/lang/Object;");
min_mid1 = clazz.GetStaticMethod("min","(Ljava/util/Collection;)Ljava/lang/Object;");
max_mid2 = clazz.GetStaticMethod("max","(Ljava/util/Collection;)Ljava/lang/Object;");
max_mid3 = clazz.GetStaticMethod("max","(Ljava/util/Collection;Ljava/util/Comparator;)Ljava/lang/Object;");
// The descriptor ends in Z, so its wrapper reads the result with CallBoolean rather than
// CallObject.
replaceAll_mid4 = clazz.GetStaticMethod("replaceAll","(Ljava/util/List;Ljava/lang/Object;Ljava/lang/Object;)Z");
// The second parameter is an Object array, matched by the C# java.lang.Object array that addAll
// passes.
addAll_mid5 = clazz.GetStaticMethod("addAll","(Ljava/util/Collection;[Ljava/lang/Object;)Z");
emptyEnumeration_mid6 = clazz.GetStaticMethod("emptyEnumeration","()Ljava/util/Enumeration;");
synchronizedSet_mid7 = clazz.GetStaticMethod("synchronizedSet","(Ljava/util/Set;)Ljava/util/Set;");
newSetFromMap_mid8 = clazz.GetStaticMethod("newSetFromMap","(Ljava/util/Map;)Ljava/util/Set;");
unmodifiableList_mid9 = clazz.GetStaticMethod("unmodifiableList","(Ljava/util/List;)Ljava/util/List;");
// Unlike the other lookups, list returns the concrete class ArrayList, so its wrapper builds an
// ArrayList rather than an interface proxy.
list_mid10 = clazz.GetStaticMethod("list","(Ljava/util/Enumeration;)Ljava/util/ArrayList;");
emptyIterator_mid11 = clazz.GetStaticMethod("emptyIterator","()Ljava/util/Iterator;");
synchronizedCollection_mid12 = clazz.GetStaticMethod("synchronizedCollection","(Ljava/util/Collection;)Ljava/util/Collection;");
copy_mid13 = clazz.GetStaticMethod("copy","(Ljava/util/List;Ljava/util/List;)V");
fill_mid14 = clazz.GetStaticMethod("fill","(Ljava/util/List;Ljava/lang/Object;)V");
reverse_mid15 = clazz.GetStaticMethod("reverse","(Ljava/util/List;)V");
synchronizedList_mid16 = clazz.GetStaticMethod("synchronizedList","(Ljava/util/List;)Ljava/util/List;");
asLifoQueue_mid17 = clazz.GetStaticMethod("asLifoQueue","(Ljava/util/Deque;)Ljava/util/Queue;");
// The two binarySearch entries differ only by the trailing Comparator parameter, and both return
// I, which is read with CallInt.
binarySearch_mid18 = clazz.GetStaticMethod("binarySearch","(Ljava/util/List;Ljava/lang/Object;)I");
binarySearch_mid19 = clazz.GetStaticMethod("binarySearch","(Ljava/util/List;Ljava/lang/Object;Ljava/util/Comparator;)I");
checkedCollection_mid20 = clazz.GetStaticMethod("checkedCollection","(Ljava/util/Collection;Ljava/lang/Class;)Ljava/util/Collection;");
checkedList_mid21 = clazz.GetStaticMethod("checkedList","(Ljava/util/List;Ljava/lang/Class;)Ljava/util/List;");
checkedMap_mid22 = clazz.GetStaticMethod("checkedMap","(Ljava/util/Map;Ljava/lang/Class;Ljava/lang/Class;)Ljava/util/Map;");
checkedSet_mid23 = clazz.GetStaticMethod("checkedSet","(Ljava/util/Set;Ljava/lang/Class;)Ljava/util/Set;");
checkedSortedMap_mid24 = clazz.GetStaticMethod("checkedSortedMap","(Ljava/util/SortedMap;Ljava/lang/Class;Ljava/lang/Class;)Ljava/util/SortedMap;");
checkedSortedSet_mid25 = clazz.GetStaticMethod("checkedSortedSet","(Ljava/util/SortedSet;Ljava/lang/Class;)Ljava/util/SortedSet;");
disjoint_mid26 = clazz.GetStaticMethod("disjoint","(Ljava/util/Collection;Ljava/util/Collection;)Z");
emptyList_mid27 = clazz.GetStaticMethod("emptyList","()Ljava/util/List;");
emptyListIterator_mid28 = clazz.GetStaticMethod("emptyListIterator","()Ljava/util/ListIterator;");
emptyMap_mid29 = clazz.GetStaticMethod("emptyMap","()Ljava/util/Map;");
emptySet_mid30 = clazz.GetStaticMethod("emptySet","()Ljava/util/Set;");
enumeration_mid31 = clazz.GetStaticMethod("enumeration","(Ljava/util/Collection;)Ljava/util/Enumeration;");
frequency_mid32 = clazz.GetStaticMethod("frequency","(Ljava/util/Collection;Ljava/lang/Object;)I");
indexOfSubList_mid33 = clazz.GetStaticMethod("indexOfSubList","(Ljava/util/List;Ljava/util/List;)I");
lastIndexOfSubList_mid34 = clazz.GetStaticMethod("lastIndexOfSubList","(Ljava/util/List;Ljava/util/List;)I");
nCopies_mid35 = clazz.GetStaticMethod("nCopies","(ILjava/lang/Object;)Ljava/util/List;");
reverseOrder_mid36 = clazz.GetStaticMethod("reverseOrder","()Ljava/util/Comparator;");
reverseOrder_mid37 = clazz.GetStaticMethod("reverseOrder","(Ljava/util/Comparator;)Ljava/util/Comparator;");
// Takes the list and an int distance and returns nothing, so the wrapper uses CallVoid.
rotate_mid38 = clazz.GetStaticMethod("rotate","(Ljava/util/List;I)V");
shuffle_mid39 = clazz.GetStaticMethod("shuffle","(Ljava/util/List;Ljava/util/Random;)V");
shuffle_mid40 = clazz.GetStaticMethod("shuffle","(Ljava/util/List;)V");
singleton_mid41 = clazz.GetStaticMethod("singleton","(Ljava/lang/Object;)Ljava/util/Set;");
singletonList_mid42 = clazz.GetStaticMethod("singletonList","(Ljava/lang/Object;)Ljava/util/List;");
singletonMap_mid43 = clazz.GetStaticMethod("singletonMap","(Ljava/lang/Object;Ljava/lang/Object;)Ljava/util/Map;");
sort_mid44 = clazz.GetStaticMethod("sort","(Ljava/util/List;)V");
sort_mid45 = clazz.GetStaticMethod("sort","(Ljava/util/List;Ljava/util/Comparator;)V");
// Takes two int indices after the list, hence the II before the closing parenthesis.
swap_mid46 = clazz.GetStaticMethod("swap","(Ljava/util/List;II)V");
synchronizedMap_mid47 = clazz.GetStaticMethod("synchronizedMap","(Ljava/util/Map;)Ljava/util/Map;");
synchronizedSortedMap_mid48 = clazz.GetStaticMethod("synchronizedSortedMap","(Ljava/util/SortedMap;)Ljava/util/SortedMap;");
synchronizedSortedSet_mid49 = clazz.GetStaticMethod("synchronizedSortedSet","(Ljava/util/SortedSet;)Ljava/util/SortedSet;");
unmodifiableCollection_mid50 = clazz.GetStaticMethod("unmodifiableCollection","(Ljava/util/Collection;)Ljava/util/Collection;");
unmodifiableMap_mid51 = clazz.GetStaticMethod("unmodifiableMap","(Ljava/util/Map;)Ljava/util/Map;");
unmodifiableSet_mid52 = clazz.GetStaticMethod("unmodifiableSet","(Ljava/util/Set;)Ljava/util/Set;");
unmodifiableSortedMap_mid53 = clazz.GetStaticMethod("unmodifiableSortedMap","(Ljava/util/SortedMap;)Ljava/util/SortedMap;");
unmodifiableSortedSet_mid54 = clazz.GetStaticMethod("unmodifiableSortedSet","(Ljava/util/SortedSet;)Ljava/util/SortedSet;");
}
/// <summary>
/// Creates a new Java-side instance through the given JConstructor and arguments; the base class
/// does the work.
/// </summary>
protected Collections(JConstructor ctr, params object[] args) : base(ctr, args) {
}
/// <summary>
/// Wraps an existing Java object reference instead of creating a new one.
/// </summary>
public Collections(JObject other) : base(other) { }

/// <summary>
/// Exposes the looked-up class handle to code that needs the Java class itself.
/// </summary>
public static JClass JClass { get { return clazz; } }
/// <summary>
/// One handle per Java overload. The numeric suffix follows the order of resolution in the static
/// constructor and separates overloads such as min_mid0 and min_mid1.
/// </summary>
static readonly JMethod min_mid0;
static readonly JMethod min_mid1;
static readonly JMethod max_mid2;
static readonly JMethod max_mid3;
static readonly JMethod replaceAll_mid4;
static readonly JMethod addAll_mid5;
static readonly JMethod emptyEnumeration_mid6;
static readonly JMethod synchronizedSet_mid7;
static readonly JMethod newSetFromMap_mid8;
static readonly JMethod unmodifiableList_mid9;
static readonly JMethod list_mid10;
static readonly JMethod emptyIterator_mid11;
static readonly JMethod synchronizedCollection_mid12;
static readonly JMethod copy_mid13;
static readonly JMethod fill_mid14;
static readonly JMethod reverse_mid15;
static readonly JMethod synchronizedList_mid16;
static readonly JMethod asLifoQueue_mid17;
static readonly JMethod binarySearch_mid18;
static readonly JMethod binarySearch_mid19;
static readonly JMethod checkedCollection_mid20;
static readonly JMethod checkedList_mid21;
static readonly JMethod checkedMap_mid22;
static readonly JMethod checkedSet_mid23;
static readonly JMethod checkedSortedMap_mid24;
static readonly JMethod checkedSortedSet_mid25;
static readonly JMethod disjoint_mid26;
static readonly JMethod emptyList_mid27;
static readonly JMethod emptyListIterator_mid28;
static readonly JMethod emptyMap_mid29;
static readonly JMethod emptySet_mid30;
static readonly JMethod enumeration_mid31;
static readonly JMethod frequency_mid32;
static readonly JMethod indexOfSubList_mid33;
static readonly JMethod lastIndexOfSubList_mid34;
static readonly JMethod nCopies_mid35;
static readonly JMethod reverseOrder_mid36;
static readonly JMethod reverseOrder_mid37;
static readonly JMethod rotate_mid38;
static readonly JMethod shuffle_mid39;
static readonly JMethod shuffle_mid40;
static readonly JMethod singleton_mid41;
static readonly JMethod singletonList_mid42;
static readonly JMethod singletonMap_mid43;
static readonly JMethod sort_mid44;
static readonly JMethod sort_mid45;
static readonly JMethod swap_mid46;
static readonly JMethod synchronizedMap_mid47;
static readonly JMethod synchronizedSortedMap_mid48;
static readonly JMethod synchronizedSortedSet_mid49;
static readonly JMethod unmodifiableCollection_mid50;
static readonly JMethod unmodifiableMap_mid51;
static readonly JMethod unmodifiableSet_mid52;
static readonly JMethod unmodifiableSortedMap_mid53;
static readonly JMethod unmodifiableSortedSet_mid54;
/// <summary>
/// The Comparator decides the order. The result comes back as a plain java.lang.Object wrapper, so
/// callers convert it to a more specific type themselves.
/// </summary>
public static unsafe global::java.lang.Object min(Collection arg0, Comparator arg1)
{
    var mid = min_mid0;
    global::java.lang.Object __return;
    
__return = new global::java.lang.Object(mid.CallObject(null,arg0, arg1));
    return __return;

}
/// <summary>
/// Uses the natural-order overload, so the elements are compared by their own ordering rather than
/// by a Comparator.
/// </summary>
public static unsafe global::java.lang.Object min(Collection arg0)
{
    var mid = min_mid1;
    global::java.lang.Object __return;
    
__return = new global::java.lang.Object(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// Natural-order maximum; pairs with the Comparator overload below through max_mid3.
/// </summary>
public static unsafe global::java.lang.Object max(Collection arg0)
{
    var mid = max_mid2;
    global::java.lang.Object __return;
    
__return = new global::java.lang.Object(mid.CallObject(null,arg0));
    return __return;

}
public static unsafe global::java.lang.Object max(Collection arg0, Comparator arg1)
{
    var mid = max_mid3;
    global::java.lang.Object __return;
    
__return = new global::java.lang.Object(mid.CallObject(null,arg0, arg1));
    return __return;

}
/// <summary>
/// Returns the Java boolean as is. It is true when at least one element equal to arg1 was replaced
/// by arg2.
/// </summary>
public static unsafe bool replaceAll(List arg0, global::java.lang.Object arg1, global::java.lang.Object arg2)
{
    var mid = replaceAll_mid4;
    bool __return;
    
__return = mid.CallBoolean(null,arg0, arg1, arg2);
    return __return;

}
/// <summary>
/// The Java method takes its elements as an array, so the C# array is handed over whole. The bool
/// reports whether the collection changed.
/// </summary>
public static unsafe bool addAll(Collection arg0, global::java.lang.Object[] arg1)
{
    var mid = addAll_mid5;
    bool __return;
    
__return = mid.CallBoolean(null,arg0, arg1);
    return __return;

}
/// <summary>
/// Takes no arguments, so only the null receiver is passed. The returned reference is wrapped in
/// EnumerationJNIImpl so it can be used through the Enumeration interface.
/// </summary>
public static unsafe Enumeration emptyEnumeration()
{
    var mid = emptyEnumeration_mid6;
    EnumerationJNIImpl __return;
    
__return = new EnumerationJNIImpl(mid.CallObject(null));
    return __return;

}
/// <summary>
/// Returns a proxy over the Java synchronized view, not over arg0 itself. The view is backed by
/// arg0, so changes through either one show in both.
/// </summary>
public static unsafe Set synchronizedSet(Set arg0)
{
    var mid = synchronizedSet_mid7;
    SetJNIImpl __return;
    
__return = new SetJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// The resulting set is backed by arg0, which Java requires to be empty when it is passed in.
/// </summary>
public static unsafe Set newSetFromMap(Map arg0)
{
    var mid = newSetFromMap_mid8;
    SetJNIImpl __return;
    
__return = new SetJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// Returns a read-only view backed by arg0. Writes through the view fail on the Java side, while
/// later changes to arg0 remain visible.
/// </summary>
public static unsafe List unmodifiableList(List arg0)
{
    var mid = unmodifiableList_mid9;
    ListJNIImpl __return;
    
__return = new ListJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// Builds an ArrayList wrapper directly because the Java signature returns the concrete class. The
/// Java call drains arg0 into the new list in enumeration order.
/// </summary>
public static unsafe global::java.util.ArrayList list(Enumeration arg0)
{
    var mid = list_mid10;
    global::java.util.ArrayList __return;
    
__return = new global::java.util.ArrayList(mid.CallObject(null,arg0));
    return __return;

}
public static unsafe Iterator emptyIterator()
{
    var mid = emptyIterator_mid11;
    IteratorJNIImpl __return;
    
__return = new IteratorJNIImpl(mid.CallObject(null));
    return __return;

}
/// <summary>
/// Same pattern as the other synchronized wrappers, with the proxy typed as CollectionJNIImpl.
/// </summary>
public static unsafe Collection synchronizedCollection(Collection arg0)
{
    var mid = synchronizedCollection_mid12;
    CollectionJNIImpl __return;
    
__return = new CollectionJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// The destination comes first: Java copies arg1 into arg0. With a three-element source, arg0 needs
/// at least three elements, otherwise Java throws IndexOutOfBoundsException.
/// </summary>
public static unsafe void copy(List arg0, List arg1)
{
    var mid = copy_mid13;
    
mid.CallVoid(null,arg0, arg1);
}
/// <summary>
/// Replaces every element of arg0 with arg1. The list keeps its size, so an empty list stays empty.
/// </summary>
public static unsafe void fill(List arg0, global::java.lang.Object arg1)
{
    var mid = fill_mid14;
    
mid.CallVoid(null,arg0, arg1);
}
/// <summary>
/// Reverses arg0 in place; nothing is returned, so CallVoid is used.
/// </summary>
public static unsafe void reverse(List arg0)
{
    var mid = reverse_mid15;
    
mid.CallVoid(null,arg0);
}
public static unsafe List synchronizedList(List arg0)
{
    var mid = synchronizedList_mid16;
    ListJNIImpl __return;
    
__return = new ListJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// Returns a last-in-first-out Queue view of arg0, where adding to the queue pushes onto the front
/// of the deque.
/// </summary>
public static unsafe Queue asLifoQueue(Deque arg0)
{
    var mid = asLifoQueue_mid17;
    QueueJNIImpl __return;
    
__return = new QueueJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// The list must be sorted in natural order for the answer to mean anything. A miss gives
/// -(insertion point) - 1, so searching [1, 3, 5] for 4 yields -(2) - 1 = -3.
/// </summary>
public static unsafe int binarySearch(List arg0, global::java.lang.Object arg1)
{
    var mid = binarySearch_mid18;
    int __return;
    
__return = mid.CallInt(null,arg0, arg1);
    return __return;

}
/// <summary>
/// Uses the same result encoding, with arg2 supplying the order the list is sorted by.
/// </summary>
public static unsafe int binarySearch(List arg0, global::java.lang.Object arg1, Comparator arg2)
{
    var mid = binarySearch_mid19;
    int __return;
    
__return = mid.CallInt(null,arg0, arg1, arg2);
    return __return;

}
/// <summary>
/// The returned view checks each inserted element against the Java class arg1 at insertion time.
/// </summary>
public static unsafe Collection checkedCollection(Collection arg0, global::java.lang.Class arg1)
{
    var mid = checkedCollection_mid20;
    CollectionJNIImpl __return;
    
__return = new CollectionJNIImpl(mid.CallObject(null,arg0, arg1));
    return __return;

}
public static unsafe List checkedList(List arg0, global::java.lang.Class arg1)
{
    var mid = checkedList_mid21;
    ListJNIImpl __return;
    
__return = new ListJNIImpl(mid.CallObject(null,arg0, arg1));
    return __return;

}
/// <summary>
/// arg1 is the key class and arg2 the value class, matching the order in the signature.
/// </summary>
public static unsafe Map checkedMap(Map arg0, global::java.lang.Class arg1, global::java.lang.Class arg2)
{
    var mid = checkedMap_mid22;
    MapJNIImpl __return;
    
__return = new MapJNIImpl(mid.CallObject(null,arg0, arg1, arg2));
    return __return;

}
public static unsafe Set checkedSet(Set arg0, global::java.lang.Class arg1)
{
    var mid = checkedSet_mid23;
    SetJNIImpl __return;
    
__return = new SetJNIImpl(mid.CallObject(null,arg0, arg1));
    return __return;

}
public static unsafe SortedMap checkedSortedMap(SortedMap arg0, global::java.lang.Class arg1, global::java.lang.Class arg2)
{
    var mid = checkedSortedMap_mid24;
    SortedMapJNIImpl __return;
    
__return = new SortedMapJNIImpl(mid.CallObject(null,arg0, arg1, arg2));
    return __return;

}
public static unsafe SortedSet checkedSortedSet(SortedSet arg0, global::java.lang.Class arg1)
{
    var mid = checkedSortedSet_mid25;
    SortedSetJNIImpl __return;
    
__return = new SortedSetJNIImpl(mid.CallObject(null,arg0, arg1));
    return __return;

}
/// <summary>
/// True when the two collections share no element.
/// </summary>
public static unsafe bool disjoint(Collection arg0, Collection arg1)
{
    var mid = disjoint_mid26;
    bool __return;
    
__return = mid.CallBoolean(null,arg0, arg1);
    return __return;

}
/// <summary>
/// Like the other empty-collection wrappers, this passes no arguments and only wraps the returned
/// immutable object.
/// </summary>
public static unsafe List emptyList()
{
    var mid = emptyList_mid27;
    ListJNIImpl __return;
    
__return = new ListJNIImpl(mid.CallObject(null));
    return __return;

}
public static unsafe ListIterator emptyListIterator()
{
    var mid = emptyListIterator_mid28;
    ListIteratorJNIImpl __return;
    
__return = new ListIteratorJNIImpl(mid.CallObject(null));
    return __return;

}
public static unsafe Map emptyMap()
{
    var mid = emptyMap_mid29;
    MapJNIImpl __return;
    
__return = new MapJNIImpl(mid.CallObject(null));
    return __return;

}
public static unsafe Set emptySet()
{
    var mid = emptySet_mid30;
    SetJNIImpl __return;
    
__return = new SetJNIImpl(mid.CallObject(null));
    return __return;

}
public static unsafe Enumeration enumeration(Collection arg0)
{
    var mid = enumeration_mid31;
    EnumerationJNIImpl __return;
    
__return = new EnumerationJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// Counts the elements equal to arg1; in [a, b, a] the frequency of a is 2.
/// </summary>
public static unsafe int frequency(Collection arg0, global::java.lang.Object arg1)
{
    var mid = frequency_mid32;
    int __return;
    
__return = mid.CallInt(null,arg0, arg1);
    return __return;

}
/// <summary>
/// Gives the first start index at which arg1 occurs as a contiguous run inside arg0, or -1. For [a,
/// b, c, b, c] and [b, c] it returns 1.
/// </summary>
public static unsafe int indexOfSubList(List arg0, List arg1)
{
    var mid = indexOfSubList_mid33;
    int __return;
    
__return = mid.CallInt(null,arg0, arg1);
    return __return;

}
/// <summary>
/// Same search from the end; the input above gives 3.
/// </summary>
public static unsafe int lastIndexOfSubList(List arg0, List arg1)
{
    var mid = lastIndexOfSubList_mid34;
    int __return;
    
__return = mid.CallInt(null,arg0, arg1);
    return __return;

}
/// <summary>
/// Java rejects a negative arg0 with IllegalArgumentException. With 3 and x the result is the
/// immutable list [x, x, x].
/// </summary>
public static unsafe List nCopies(int arg0, global::java.lang.Object arg1)
{
    var mid = nCopies_mid35;
    ListJNIImpl __return;
    
__return = new ListJNIImpl(mid.CallObject(null,arg0, arg1));
    return __return;

}
/// <summary>
/// Returns a Comparator that reverses natural ordering, wrapped in ComparatorJNIImpl.
/// </summary>
public static unsafe Comparator reverseOrder()
{
    var mid = reverseOrder_mid36;
    ComparatorJNIImpl __return;
    
__return = new ComparatorJNIImpl(mid.CallObject(null));
    return __return;

}
/// <summary>
/// Returns a Comparator that inverts the ordering of arg0.
/// </summary>
public static unsafe Comparator reverseOrder(Comparator arg0)
{
    var mid = reverseOrder_mid37;
    ComparatorJNIImpl __return;
    
__return = new ComparatorJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// Moves the element at index i to (i + arg1) mod size. Rotating [a, b, c, d] by 1 gives [d, a, b,
/// c], and by -1 gives [b, c, d, a].
/// </summary>
public static unsafe void rotate(List arg0, int arg1)
{
    var mid = rotate_mid38;
    
mid.CallVoid(null,arg0, arg1);
}
/// <summary>
/// Shuffles with the given java.util.Random, so a seeded arg1 repeats the same permutation.
/// </summary>
public static unsafe void shuffle(List arg0, Random arg1)
{
    var mid = shuffle_mid39;
    
mid.CallVoid(null,arg0, arg1);
}
/// <summary>
/// Shuffles using Java's own default source of randomness.
/// </summary>
public static unsafe void shuffle(List arg0)
{
    var mid = shuffle_mid40;
    
mid.CallVoid(null,arg0);
}
/// <summary>
/// Returns an immutable set holding only arg0.
/// </summary>
public static unsafe Set singleton(global::java.lang.Object arg0)
{
    var mid = singleton_mid41;
    SetJNIImpl __return;
    
__return = new SetJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
public static unsafe List singletonList(global::java.lang.Object arg0)
{
    var mid = singletonList_mid42;
    ListJNIImpl __return;
    
__return = new ListJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// arg0 is the single key and arg1 its value; the map is immutable.
/// </summary>
public static unsafe Map singletonMap(global::java.lang.Object arg0, global::java.lang.Object arg1)
{
    var mid = singletonMap_mid43;
    MapJNIImpl __return;
    
__return = new MapJNIImpl(mid.CallObject(null,arg0, arg1));
    return __return;

}
/// <summary>
/// Sorts in natural order. Elements that are not mutually comparable make Java throw
/// ClassCastException.
/// </summary>
public static unsafe void sort(List arg0)
{
    var mid = sort_mid44;
    
mid.CallVoid(null,arg0);
}
/// <summary>
/// Sorts by arg1. The sort is stable, so equal elements keep their relative order.
/// </summary>
public static unsafe void sort(List arg0, Comparator arg1)
{
    var mid = sort_mid45;
    
mid.CallVoid(null,arg0, arg1);
}
/// <summary>
/// Indices out of range make Java throw IndexOutOfBoundsException. Swapping an index with itself
/// leaves the list unchanged.
/// </summary>
public static unsafe void swap(List arg0, int arg1, int arg2)
{
    var mid = swap_mid46;
    
mid.CallVoid(null,arg0, arg1, arg2);
}
/// <summary>
/// Returns a proxy over a synchronized Java view of arg0.
/// </summary>
public static unsafe Map synchronizedMap(Map arg0)
{
    var mid = synchronizedMap_mid47;
    MapJNIImpl __return;
    
__return = new MapJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
public static unsafe SortedMap synchronizedSortedMap(SortedMap arg0)
{
    var mid = synchronizedSortedMap_mid48;
    SortedMapJNIImpl __return;
    
__return = new SortedMapJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
public static unsafe SortedSet synchronizedSortedSet(SortedSet arg0)
{
    var mid = synchronizedSortedSet_mid49;
    SortedSetJNIImpl __return;
    
__return = new SortedSetJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// Returns a read-only view of arg0 wrapped as CollectionJNIImpl.
/// </summary>
public static unsafe Collection unmodifiableCollection(Collection arg0)
{
    var mid = unmodifiableCollection_mid50;
    CollectionJNIImpl __return;
    
__return = new CollectionJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
public static unsafe Map unmodifiableMap(Map arg0)
{
    var mid = unmodifiableMap_mid51;
    MapJNIImpl __return;
    
__return = new MapJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
public static unsafe Set unmodifiableSet(Set arg0)
{
    var mid = unmodifiableSet_mid52;
    SetJNIImpl __return;
    
__return = new SetJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
public static unsafe SortedMap unmodifiableSortedMap(SortedMap arg0)
{
    var mid = unmodifiableSortedMap_mid53;
    SortedMapJNIImpl __return;
    
__return = new SortedMapJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
/// <summary>
/// Last wrapper of the set: a read-only sorted view of arg0, wrapped in SortedSetJNIImpl.
/// </summary>
public static unsafe SortedSet unmodifiableSortedSet(SortedSet arg0)
{
    var mid = unmodifiableSortedSet_mid54;
    SortedSetJNIImpl __return;
    
__return = new SortedSetJNIImpl(mid.CallObject(null,arg0));
    return __return;

}
}
}
