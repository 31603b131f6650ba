-- CalriRoRADKol: SelbeTo's data database in its internet variant (003 frm_vorod) and the upload
-- target of calriro's Form_ (same schema as CalriRoRAD).
:r CalriRoRAD.sql
