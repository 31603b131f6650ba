-- CalriRoRADSh: the central database Fensaro uploads vouchers, budgets and payroll to
-- (Frm_vorod.2.vb, .3.vb; same schema as CalriRoRAD).
:r CalriRoRAD.sql
