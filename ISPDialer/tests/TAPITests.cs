/*
 * Checks TAPI.ChngLettersToNums through a helper that passes its copy by ref and returns it:
 * letters of either case become keypad digits, while digits, dashes, spaces and an empty string
 * stay.
 */
using Xunit;

namespace ISPDialer.Tests
{
	public class TAPITests
	{
		static string Convert(string number)
		{
			TAPI.ChngLettersToNums(ref number);
			return number;
		}

		[Fact]
		public void LettersOfBothCasesBecomeKeypadDigits()
		{
			Assert.Equal("1-800-3569377", Convert("1-800-flowers"));
			Assert.Equal("22233344455566677778889999", Convert("ABCDEFGHIJKLMNOPQRSTUVWXYZ"));
			Assert.Equal("22233344455566677778889999", Convert("abcdefghijklmnopqrstuvwxyz"));
		}

		[Fact]
		public void DigitsDashesAndSpacesStay()
		{
			Assert.Equal("0123456789 - 555", Convert("0123456789 - 555"));
		}

		[Fact]
		public void AnEmptyNumberStaysEmpty()
		{
			Assert.Equal("", Convert(""));
		}
	}
}
