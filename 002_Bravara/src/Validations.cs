namespace Bravara
{
    /// <summary>Checks of values typed into the forms.</summary>
    public static class Validations
    {
        /// <summary>
        /// True for an Iranian national code: ten digits, not all the same, whose last digit is the
        /// check digit of the first nine (weights 10 down to 2, remainder r of 11: r when r is below 2,
        /// else 11 - r).
        /// </summary>
        public static bool IsValidNationalCode(string code)
        {
            code = (code ?? "").Trim();
            if (code.Length != 10) return false;
            foreach (char ch in code) if (ch < '0' || ch > '9') return false;
            if (code == new string(code[0], 10)) return false;
            int sum = 0;
            for (int i = 0; i < 9; i++) sum += (code[i] - '0') * (10 - i);
            int r = sum % 11;
            int check = code[9] - '0';
            return r < 2 ? check == r : check == 11 - r;
        }
    }
}
