/*
 * Wraps a series of requests that share one exchange pattern: each method packs a request into a
 * fresh CStream, hands it to the inherited invoke, and reads any reply back from that same stream.
 * A request always opens with an int and two longs, followed by the method's own arguments in
 * parameter order. The int returned by invoke is compared as unsigned against a per-method
 * threshold. Above it, that code is returned at once and the stream is not read; otherwise outputs
 * are read and a trailing int from the stream becomes the return value. Calls share no stream,
 * since each one builds and discards its own. CShellApiSupportTables separately holds byte tables
 * set up by its static constructor.
 */
using com.cyvafen.tags;
using com.cyvafen.api.support;

namespace com.cyvafen.api
{
	/// <summary>
	/// Public surface over CShellApiBase. Every method here except the constructor makes exactly
	/// one invoke call and returns an int, with strings and bytes passed back through out
	/// parameters or a caller-supplied buffer.
	/// </summary>
	public class CShellApi : CShellApiBase
	{
		/// <summary>
		/// Construction does nothing here beyond calling RuntimeGuard39.Check, so an instance has
		/// no fields of its own to set up.
		/// </summary>
		public CShellApi()
		{
			RuntimeGuard39.Check();
		}

		/// <summary>
		/// Shows the template the other methods repeat: guard check, header, invoke, threshold
		/// test, then read. It sends no arguments and returns either invoke's code or the int read
		/// from the reply.
		/// </summary>
		public int showActivationWizard()
		{
			// The guard check runs before the stream is created, so nothing is written or sent if
			// the check does not return normally.
			RuntimeGuard01.Check();
			// A new stream per call keeps one call's request and reply apart from any other
			// call's. After invoke, the same object is the source of the reply values.
			CStream stream = new CStream();
			// The int and the first long come from OpaqueValue lookups, and the second long is a
			// literal. Every method in this class writes a different literal in that slot.
			stream.writeInt(OpaqueValue01.Get(1030233421));
			stream.writeLong(OpaqueValue02.Get(1477640065));
			stream.writeLong(4641343175587793081L);
			// invoke receives the whole stream, and its int result decides whether the stream is
			// read at all.
			int result = invoke(stream);
			// Both sides are cast to uint, so a negative code counts as very large. For example,
			// -1 becomes 4294967295, exceeds any threshold below that maximum, and takes the early
			// return just like a large positive code.
			if ((uint)result > (uint)OpaqueValue03.Get(832102091))
			{
				// On this path the stream is left unread, and invoke's code itself becomes the
				// return value.
				return result;
			}
			// Otherwise the return value is the int read from the reply, not the code from invoke.
			return stream.readInt();
		}

		/// <summary>
		/// Same template with one string output. value comes from the reply only when invoke's code
		/// does not exceed the threshold.
		/// </summary>
		public int querySerial(out string value)
		{
			RuntimeGuard02.Check();
			// C# requires an out parameter to be assigned on every path, and the early return
			// below skips the read, so the caller sees an empty string there.
			value = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue04.Get(-444228189));
			stream.writeLong(OpaqueValue05.Get(-97510957));
			stream.writeLong(8270686027996345588L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue06.Get(-1613166248))
			{
				return result;
			}
			// The reply string is read before the trailing int. The reads consume the stream in
			// sequence, so reversing them would take the fields in the other order.
			value = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// Shape matches querySerial exactly; only the guard class, the header values and the
		/// threshold lookup differ.
		/// </summary>
		public int querySerialKey(out string value)
		{
			RuntimeGuard03.Check();
			value = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue07.Get(524477768));
			stream.writeLong(OpaqueValue08.Get(1714217778));
			stream.writeLong(6261417775795470805L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue09.Get(384045173))
			{
				return result;
			}
			value = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// Another single-string query with the querySerial layout. value stays empty whenever
		/// invoke's code is returned directly.
		/// </summary>
		public int querySiteCode(out string value)
		{
			RuntimeGuard04.Check();
			value = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue10.Get(-2090712210));
			stream.writeLong(OpaqueValue11.Get(-1195569200));
			stream.writeLong(8743150257841331099L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue12.Get(1139573728))
			{
				return result;
			}
			value = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// Single-string query on the same pattern. Callers should test the returned int before
		/// relying on value, which is empty on the early-return path.
		/// </summary>
		public int queryActivationKey(out string value)
		{
			RuntimeGuard05.Check();
			value = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue13.Get(-1231627065));
			stream.writeLong(OpaqueValue14.Get(-1538767297));
			stream.writeLong(615552244014202764L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue15.Get(-1217430377))
			{
				return result;
			}
			value = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// First of a run of argument-free int queries that differ only in guard, header values and
		/// threshold. Each one returns either invoke's code or the reply int through the same
		/// return value.
		/// </summary>
		public int getLicenseIsEvaluation()
		{
			RuntimeGuard06.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue16.Get(1372039936));
			stream.writeLong(OpaqueValue17.Get(798391985));
			stream.writeLong(2065806583248023579L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue18.Get(1398844437))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Same argument-free int query shape as getLicenseIsEvaluation.
		/// </summary>
		public int getLicenseIsTemporary()
		{
			RuntimeGuard07.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue19.Get(342427677));
			stream.writeLong(OpaqueValue20.Get(-389327074));
			stream.writeLong(1066385134658535091L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue21.Get(1103604379))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Its threshold lookup, OpaqueValue08.Get(1714217778), is the same call that
		/// querySerialKey writes as a header long. Lookups are shared between methods, so changing
		/// one affects both.
		/// </summary>
		public int getLicenseMaxUsers()
		{
			RuntimeGuard08.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue22.Get(-1566395983));
			stream.writeLong(OpaqueValue23.Get(-2119584661));
			stream.writeLong(2220620618900591294L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue08.Get(1714217778))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Int query without arguments. Its threshold reuses the lookup that getLicenseMaxUsers
		/// writes as its header long.
		/// </summary>
		public int getLicenseMaxDays()
		{
			RuntimeGuard09.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue24.Get(-107293473));
			stream.writeLong(OpaqueValue25.Get(1535764286));
			stream.writeLong(924587619577166594L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue23.Get(-2119584661))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// The first header long here is the same OpaqueValue04 lookup that querySerial sends as
		/// its header int.
		/// </summary>
		public int getLicenseMaxRuns()
		{
			RuntimeGuard10.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue26.Get(-1101234782));
			stream.writeLong(OpaqueValue04.Get(-444228189));
			stream.writeLong(703818075034080165L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue27.Get(1394607094))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Argument-free int query. Its threshold lookup also serves as the threshold in
		/// consumeLicenseToken1.
		/// </summary>
		public int getLicenseMaxUsageHours()
		{
			RuntimeGuard11.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue28.Get(-994308453));
			stream.writeLong(OpaqueValue29.Get(906184473));
			stream.writeLong(4104149736541206228L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue30.Get(-1896010194))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Guard classes are not one per method: RuntimeGuard09 is checked both here and in
		/// getLicenseMaxDays, so altering it affects both.
		/// </summary>
		public int getLicenseMaxToken1()
		{
			RuntimeGuard09.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue31.Get(-856298254));
			stream.writeLong(OpaqueValue12.Get(1139573728));
			stream.writeLong(6589009682411807331L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue22.Get(-1566395983))
			{
				return result;
			}
			return stream.readInt();
		}

		public int getLicenseMaxToken2()
		{
			RuntimeGuard12.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue15.Get(-1217430377));
			stream.writeLong(OpaqueValue31.Get(-856298254));
			stream.writeLong(6967415789231957318L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue32.Get(592460452))
			{
				return result;
			}
			return stream.readInt();
		}

		public int getLicenseExtra1()
		{
			RuntimeGuard13.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue33.Get(1695972673));
			stream.writeLong(OpaqueValue34.Get(706025440));
			stream.writeLong(5276236460066866847L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue35.Get(-2112237436))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Int query whose guard, RuntimeGuard05, also opens queryActivationKey.
		/// </summary>
		public int getLicenseExtra2()
		{
			RuntimeGuard05.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue11.Get(-1195569200));
			stream.writeLong(OpaqueValue36.Get(-1582271164));
			stream.writeLong(4504335023359292232L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue37.Get(1056821495))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Int query with the same layout. Nothing is cached in this class, so each call sends a
		/// new request through invoke.
		/// </summary>
		public int getLicenseRemainingDays()
		{
			RuntimeGuard14.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue29.Get(906184473));
			stream.writeLong(OpaqueValue38.Get(-100519674));
			stream.writeLong(2278538903784748273L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue39.Get(1372177621))
			{
				return result;
			}
			return stream.readInt();
		}

		public int getLicenseRemainingRuns()
		{
			RuntimeGuard15.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue40.Get(-625453490));
			stream.writeLong(OpaqueValue41.Get(-356417756));
			stream.writeLong(4080797165568154910L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue42.Get(1891833729))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Its header int and threshold are lookups that getLicenseMaxRuns and writeCustomDataChunk
		/// also send as their header ints.
		/// </summary>
		public int getLicenseRemainingUsageHours()
		{
			RuntimeGuard16.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue38.Get(-100519674));
			stream.writeLong(OpaqueValue31.Get(-856298254));
			stream.writeLong(3428404449296840479L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue26.Get(-1101234782))
			{
				return result;
			}
			return stream.readInt();
		}

		public int getLicenseRemainingToken1()
		{
			RuntimeGuard17.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue43.Get(-1546013707));
			stream.writeLong(OpaqueValue44.Get(-734073675));
			stream.writeLong(778191696494824420L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue45.Get(682347614))
			{
				return result;
			}
			return stream.readInt();
		}

		public int getLicenseRemainingToken2()
		{
			RuntimeGuard18.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue03.Get(832102091));
			stream.writeLong(OpaqueValue11.Get(-1195569200));
			stream.writeLong(7170642420724084727L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue05.Get(-97510957))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Adds one argument after the header. quantity is written as an int with no range check
		/// here, so zero or negative values reach invoke unchanged.
		/// </summary>
		public int consumeLicenseToken1(int quantity)
		{
			RuntimeGuard19.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue46.Get(-606850351));
			stream.writeLong(OpaqueValue13.Get(-1231627065));
			stream.writeLong(2065369315784440290L);
			// Arguments always follow the three header fields; writing quantity earlier would
			// shift the header layout.
			stream.writeInt(quantity);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue30.Get(-1896010194))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Same layout as consumeLicenseToken1, with its own header and threshold. quantity is
		/// again sent as given.
		/// </summary>
		public int consumeLicenseToken2(int quantity)
		{
			RuntimeGuard20.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue47.Get(-421179243));
			stream.writeLong(OpaqueValue16.Get(1372039936));
			stream.writeLong(2458800423631510816L);
			stream.writeInt(quantity);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue48.Get(2009406538))
			{
				return result;
			}
			return stream.readInt();
		}

		public int getLicenseActiveUsers()
		{
			RuntimeGuard21.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue15.Get(-1217430377));
			stream.writeLong(OpaqueValue26.Get(-1101234782));
			stream.writeLong(6032992409857876739L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue45.Get(682347614))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// This class keeps no flag for whether enterSession has run, so the order of enterSession
		/// and leaveSession is not enforced here.
		/// </summary>
		public int enterSession()
		{
			RuntimeGuard22.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue49.Get(901080938));
			stream.writeLong(OpaqueValue50.Get(-1212193236));
			stream.writeLong(1169993963919552198L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue51.Get(-2043012461))
			{
				return result;
			}
			return stream.readInt();
		}

		public int leaveSession()
		{
			RuntimeGuard23.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue52.Get(1313515350));
			stream.writeLong(OpaqueValue07.Get(524477768));
			stream.writeLong(8910491174227168356L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue46.Get(-606850351))
			{
				return result;
			}
			return stream.readInt();
		}

		public int getSessionLevel()
		{
			RuntimeGuard24.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue36.Get(-1582271164));
			stream.writeLong(OpaqueValue26.Get(-1101234782));
			stream.writeLong(1778958509072584995L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue05.Get(-97510957))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// String output as in querySerial. tags is set to the reply string only on the non-early
		/// path.
		/// </summary>
		public int queryVersionTags(out string tags)
		{
			RuntimeGuard25.Check();
			tags = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue44.Get(-734073675));
			stream.writeLong(OpaqueValue01.Get(1030233421));
			stream.writeLong(2797672530473474949L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue07.Get(524477768))
			{
				return result;
			}
			tags = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// Shares RuntimeGuard18 with getLicenseRemainingToken2. tag follows the same out-string
		/// rules as querySerial.
		/// </summary>
		public int querySelectedVersionTag(out string tag)
		{
			RuntimeGuard18.Check();
			tag = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue42.Get(1891833729));
			stream.writeLong(OpaqueValue20.Get(-389327074));
			stream.writeLong(3365442770450895691L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue53.Get(-323861690))
			{
				return result;
			}
			tag = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// Int query with no arguments. The class does not keep the count, so getCustomDataName
		/// receives indexes without any bound check here.
		/// </summary>
		public int getCustomDataCount()
		{
			RuntimeGuard26.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue05.Get(-97510957));
			stream.writeLong(OpaqueValue31.Get(-856298254));
			stream.writeLong(2045636722244741739L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue54.Get(-1719043355))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Sends index after the header and reads back one string plus the trailing int. name is
		/// empty when invoke's code is returned.
		/// </summary>
		public int getCustomDataName(int index, out string name)
		{
			RuntimeGuard27.Check();
			name = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue03.Get(832102091));
			stream.writeLong(OpaqueValue31.Get(-856298254));
			stream.writeLong(5210464680983990215L);
			stream.writeInt(index);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue55.Get(-1010917386))
			{
				return result;
			}
			name = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// name is the only argument and is written with writeString; how a null or empty name is
		/// encoded is up to CStream.
		/// </summary>
		public int deleteCustomData(string name)
		{
			RuntimeGuard28.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue56.Get(1908390590));
			stream.writeLong(OpaqueValue57.Get(-271287680));
			stream.writeLong(1672415421520233579L);
			stream.writeString(name);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue58.Get(-301259706))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Sends a name and gets an int back. The size is not cached, so each call asks again.
		/// </summary>
		public int getCustomDataSize(string name)
		{
			RuntimeGuard29.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue59.Get(1888357250));
			stream.writeLong(OpaqueValue34.Get(706025440));
			stream.writeLong(4102105603947119320L);
			stream.writeString(name);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue01.Get(1030233421))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// name is written before size, and that order must be kept because both go into one
		/// sequential stream.
		/// </summary>
		public int setCustomDataSize(string name, int size)
		{
			RuntimeGuard29.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue45.Get(682347614));
			stream.writeLong(OpaqueValue24.Get(-107293473));
			stream.writeLong(4497093152003283082L);
			stream.writeString(name);
			stream.writeInt(size);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue55.Get(-1010917386))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Sends name, offset and size exactly as passed, and reads the reply bytes into the
		/// caller's buffer. This method never allocates that buffer.
		/// </summary>
		public int readCustomDataChunk(string name, int offset, int size, byte[] buffer)
		{
			RuntimeGuard30.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue16.Get(1372039936));
			stream.writeLong(OpaqueValue60.Get(-1145748761));
			stream.writeLong(2684063681522474645L);
			stream.writeString(name);
			stream.writeInt(offset);
			stream.writeInt(size);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue61.Get(-836663681))
			{
				return result;
			}
			// readBytes receives the buffer only on this path; after an early return, this method
			// leaves the buffer untouched.
			stream.readBytes(buffer);
			return stream.readInt();
		}

		/// <summary>
		/// Write counterpart of readCustomDataChunk: the same name, offset and size fields,
		/// followed by the data itself.
		/// </summary>
		public int writeCustomDataChunk(string name, int offset, int size, byte[] buffer)
		{
			RuntimeGuard07.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue38.Get(-100519674));
			stream.writeLong(OpaqueValue62.Get(-1351880600));
			stream.writeLong(4999961055457402784L);
			stream.writeString(name);
			stream.writeInt(offset);
			stream.writeInt(size);
			// size is sent twice: once as an int field, and once as the count given to writeBytes
			// along with buffer.
			stream.writeBytes(buffer, size);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue63.Get(-1371045203))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Like readCustomDataChunk but without an offset. size goes out, and the reply bytes go to
		/// the caller's buffer unless invoke's code is returned.
		/// </summary>
		public int loadCustomData(string name, int size, byte[] buffer)
		{
			RuntimeGuard31.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue34.Get(706025440));
			stream.writeLong(OpaqueValue64.Get(1638125994));
			stream.writeLong(1355979642228622582L);
			stream.writeString(name);
			stream.writeInt(size);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue11.Get(-1195569200))
			{
				return result;
			}
			stream.readBytes(buffer);
			return stream.readInt();
		}

		/// <summary>
		/// Whole-item write: name, then size, then the bytes via writeBytes with the same size.
		/// Only the trailing int comes back.
		/// </summary>
		public int saveCustomData(string name, int size, byte[] buffer)
		{
			RuntimeGuard32.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue55.Get(-1010917386));
			stream.writeLong(OpaqueValue25.Get(1535764286));
			stream.writeLong(2468270321456721591L);
			stream.writeString(name);
			stream.writeInt(size);
			stream.writeBytes(buffer, size);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue41.Get(-356417756))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// index is sent unchanged after the header, and the reply carries only the int that is
		/// returned.
		/// </summary>
		public int getUserData(int index)
		{
			RuntimeGuard08.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue65.Get(-586293646));
			stream.writeLong(OpaqueValue11.Get(-1195569200));
			stream.writeLong(24382548753931801L);
			stream.writeInt(index);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue49.Get(901080938))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Argument-free int query whose threshold is the same lookup that deleteCustomData uses.
		/// </summary>
		public int isRemoteAuthorization()
		{
			RuntimeGuard33.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue66.Get(-32294116));
			stream.writeLong(OpaqueValue13.Get(-1231627065));
			stream.writeLong(5277700372298365502L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue58.Get(-301259706))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// Takes no input but returns a string through value, read before the trailing int as in
		/// querySerial.
		/// </summary>
		public int revokeLicense(out string value)
		{
			RuntimeGuard34.Check();
			value = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue41.Get(-356417756));
			stream.writeLong(OpaqueValue12.Get(1139573728));
			stream.writeLong(1060356052293450466L);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue67.Get(1378940258))
			{
				return result;
			}
			value = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// silent is the only argument and is written with writeBool, the one boolean field sent by
		/// any method in this class.
		/// </summary>
		public int updateRemoteAuthorization(bool silent)
		{
			RuntimeGuard35.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue68.Get(2130676520));
			stream.writeLong(OpaqueValue18.Get(1398844437));
			stream.writeLong(4910730642214106512L);
			stream.writeBool(silent);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue69.Get(1953453645))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// The input string parms goes out after the header, and token is read back from the reply.
		/// token stays empty if invoke's code is returned.
		/// </summary>
		public int createLicensingToken(string parms, out string token)
		{
			RuntimeGuard08.Check();
			token = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue52.Get(1313515350));
			stream.writeLong(OpaqueValue21.Get(1103604379));
			stream.writeLong(2555246403511423271L);
			stream.writeString(parms);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue26.Get(-1101234782))
			{
				return result;
			}
			token = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// Same in-out shape as createLicensingToken, with state as the output string.
		/// </summary>
		public int readLicensingState(string parms, out string state)
		{
			RuntimeGuard36.Check();
			state = "";
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue13.Get(-1231627065));
			stream.writeLong(OpaqueValue35.Get(-2112237436));
			stream.writeLong(8648203306119608636L);
			stream.writeString(parms);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue43.Get(-1546013707))
			{
				return result;
			}
			state = stream.readString();
			return stream.readInt();
		}

		/// <summary>
		/// Two strings are written, parms then state, and only the trailing int is read back.
		/// </summary>
		public int writeLicensingState(string parms, string state)
		{
			RuntimeGuard37.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue70.Get(-1370596497));
			stream.writeLong(OpaqueValue54.Get(-1719043355));
			stream.writeLong(6644516946043022538L);
			stream.writeString(parms);
			stream.writeString(state);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue41.Get(-356417756))
			{
				return result;
			}
			return stream.readInt();
		}

		/// <summary>
		/// parms is the sole argument, and nothing is read from the reply except the returned int.
		/// </summary>
		public int logSystemInfo(string parms)
		{
			RuntimeGuard38.Check();
			CStream stream = new CStream();
			stream.writeInt(OpaqueValue05.Get(-97510957));
			stream.writeLong(OpaqueValue17.Get(798391985));
			stream.writeLong(5091793127338834309L);
			stream.writeString(parms);
			int result = invoke(stream);
			if ((uint)result > (uint)OpaqueValue16.Get(1372039936))
			{
				return result;
			}
			return stream.readInt();
		}
	}

	/// <summary>
	/// Static byte tables, plus an instance constructor that only runs RuntimeGuard01.Check. The
	/// tables are reached through the class, not through instances.
	/// </summary>
	internal sealed class CShellApiSupportTables
	{
		public static readonly byte[] TABLE_967;

		public static readonly byte[] TABLE_971;

		public static readonly byte[] TABLE_977;

		public static readonly byte[] TABLE_983;

		public static readonly byte[] TABLE_991;

		public static readonly byte[] TABLE_997;

		/// <summary>
		/// The static constructor runs once, before the class is first used, and is the only place
		/// these readonly fields can be assigned. readonly fixes each array reference, not the
		/// bytes inside it.
		/// </summary>
		static CShellApiSupportTables()
		{
		    // Assignment order here does not matter, since no table is built from another.
		    TABLE_997 = new byte[]
		    {
		        (byte)213, (byte)165, (byte)153, (byte)255, (byte)147, (byte)157, (byte)227, (byte)199, (byte)173, (byte)244, 
		        (byte)181, (byte)131, (byte)131, (byte)128, (byte)131, (byte)198, (byte)151, (byte)145, (byte)135, (byte)196, 
		        (byte)168, (byte)166, (byte)218, (byte)149
		    };
		    TABLE_977 = new byte[]
		    {
		        (byte)198, (byte)175, (byte)218, (byte)216, (byte)138, (byte)209, (byte)195, (byte)201, (byte)213, (byte)200, 
		        (byte)157, (byte)130, (byte)128, (byte)128, (byte)128, (byte)188, (byte)128, (byte)128, (byte)128, (byte)128, 
		        (byte)137, (byte)128, (byte)128, (byte)213, (byte)223, (byte)213, (byte)219, (byte)243, (byte)231, (byte)178, 
		        (byte)248, (byte)179, (byte)128, (byte)128, (byte)128, (byte)128, (byte)213, (byte)213, (byte)200, (byte)210, 
		        (byte)231, (byte)136, (byte)255, (byte)244, (byte)250, (byte)213, (byte)217, (byte)133
		    };
		    TABLE_971 = new byte[]
			{
				(byte)225, (byte)186, (byte)188, (byte)255, (byte)139, (byte)131, (byte)225, (byte)170, (byte)167, (byte)225, 
				(byte)170, (byte)166, (byte)205, (byte)187, (byte)172, (byte)131, (byte)243, (byte)218, (byte)204, (byte)255, 
				(byte)228, (byte)190, (byte)222, (byte)244, (byte)228, (byte)205, (byte)196, (byte)143, (byte)229, (byte)214, 
				(byte)217, (byte)248, (byte)162, (byte)181, (byte)199, (byte)130, (byte)224, (byte)231, (byte)207, (byte)252, 
				(byte)207, (byte)140, (byte)185, (byte)195, (byte)238, (byte)128, (byte)214, (byte)249, (byte)180, (byte)136, 
				(byte)134, (byte)212, (byte)225, (byte)255
			};
			TABLE_983 = new byte[]
		    {
		        (byte)180, (byte)171, (byte)166, (byte)243, (byte)120, (byte)150, (byte)196, (byte)201, (byte)237, (byte)225, 
		        (byte)248, (byte)247, (byte)160, (byte)190, (byte)185, (byte)236, (byte)195, (byte)183, (byte)225, (byte)197, 
		        (byte)128, (byte)242, (byte)208, (byte)212, (byte)172, (byte)190, (byte)227, (byte)136, (byte)249, (byte)201, 
		        (byte)200, (byte)254, (byte)229, (byte)189, (byte)175, (byte)213, (byte)230, (byte)181, (byte)218, (byte)184, 
		        (byte)159, (byte)220, (byte)224, (byte)200, (byte)224, (byte)222, (byte)165, (byte)129
		    };
			TABLE_991 = new byte[]
			{
				(byte)236, (byte)166, (byte)180, (byte)245, (byte)181, (byte)188, (byte)238, (byte)200, (byte)185, (byte)171, 
				(byte)207, (byte)181, (byte)197, (byte)211, (byte)141, (byte)140, (byte)147, (byte)230, (byte)249, (byte)240, 
				(byte)160, (byte)152
			};
		}

		/// <summary>
		/// Instances hold no data. Creating one only runs RuntimeGuard01.Check, the same guard that
		/// showActivationWizard checks first.
		/// </summary>
		public CShellApiSupportTables()
		{
			RuntimeGuard01.Check();
		}
	}
}
