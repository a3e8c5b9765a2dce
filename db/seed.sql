INSERT INTO T070CodMst (syscode1, code_no, code_nm, sort_seq) VALUES
    ('商品サイズ区分', '01', '60サイズ', 1),
    ('商品サイズ区分', '02', '80サイズ', 2),
    ('商品サイズ区分', '03', '100サイズ', 3),
    ('商品厚さ区分', '11', '厚さ1cm', 11),
    ('商品厚さ区分', '12', '厚さ2cm', 12),
    ('消費税率区分', '1', '10%', 1),
    ('消費税率区分', '2', '8%（軽減税率）', 2),
    ('消費税率区分', '3', '非課税', 3);

INSERT INTO T070MemberHndlngPlcLnkage (com_member_id, saki_commember_id, saki_pc_id, saki_login_user_id, saki_member_nm, sort_seq) VALUES
    ('003', '101', 'PC1', '001', '北海道物産センター', 1),
    ('003', '102', 'PC2', '005', '九州配送センター', 2);
