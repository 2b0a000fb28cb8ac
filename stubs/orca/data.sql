-- Sample data for the ORCA stand-in: current drugs (yukoedymd 99999999) under hospnum 1.
INSERT INTO tbl_tensu (hospnum, srycd, name, kananame, taniname, yukoedymd) VALUES
(1, '620000001', 'アムロジピン錠５ｍｇ', 'アムロジピンジョウ５ＭＧ', '錠', '99999999'),
(1, '620000002', 'アスピリン腸溶錠１００ｍｇ', 'アスピリンチョウヨウジョウ１００ＭＧ', '錠', '99999999'),
(1, '620000003', 'カルボシステイン錠２５０ｍｇ', 'カルボシステインジョウ２５０ＭＧ', '錠', '99999999'),
(1, '620000004', 'カンデサルタン錠８ｍｇ', 'カンデサルタンジョウ８ＭＧ', '錠', '99999999'),
(1, '620000005', 'マレイン酸クロルフェニラミン錠２ｍｇ', 'マレインサンクロルフェニラミンジョウ２ＭＧ', '錠', '99999999'),
(1, '620000006', 'ロキソプロフェンナトリウム錠６０ｍｇ', 'ロキソプロフェンナトリウムジョウ６０ＭＧ', '錠', '99999999'),
(1, '620000007', 'ロラタジン錠１０ｍｇ', 'ロラタジンジョウ１０ＭＧ', '錠', '99999999'),
(1, '620000008', 'カプトプリル錠１２．５ｍｇ', 'カプトプリルジョウ１２．５ＭＧ', '錠', '20200331');

INSERT INTO tbl_yakujyo (hospnum, teknum, srycd, effect, color, shape, mark, caution, photo, creymd, opid, upymd, uphms) VALUES
(1, 1, '620000001', '血圧を下げる薬です。', '白色', '円形', 'AM5', 'めまいがあらわれることがあります。', '620000001.jpg', '20240401', 'orca', '20240401', '100000'),
(1, 1, '620000002', '血液を固まりにくくする薬です。', '白色', '円形', 'AS100', '胃の不快感があらわれることがあります。', '', '20240401', 'orca', '20240401', '100000'),
(1, 1, '620000003', '痰を出しやすくする薬です。', '白色', '楕円形', 'CS250', '', '', '20240401', 'orca', '20240401', '100000'),
(1, 1, '620000006', '痛みや炎症をおさえる薬です。', '淡紅色', '円形', 'LX60', '胃の不快感があらわれることがあります。', '', '20240401', 'orca', '20240401', '100000');

INSERT INTO tbl_med_image (hospnum, srycd, imagekbn, imagedata, opid, upymd) VALUES
(1, '620000001', '1', '/9j/4AAQSkZJRgABAQAAAQABAAD/2wBDAA0JCgsKCA0LCgsODg0PEyAVExISEyccHhcgLikxMC4pLSwzOko+MzZGNywtQFdBRkxOUlNSMj5aYVpQYEpRUk//2wBDAQ4ODhMREyYVFSZPNS01T09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT0//wAARCAAQABgDASIAAhEBAxEB/8QAFgABAQEAAAAAAAAAAAAAAAAABgAD/8QAKBAAAgECBAMJAAAAAAAAAAAAAQIEAAMFERIxIUFRBhMUMmGBkaHw/8QAFgEBAQEAAAAAAAAAAAAAAAAABAEF/8QAGhEAAwADAQAAAAAAAAAAAAAAAAESAgMxBP/aAAwDAQACEQMRAD8AbS5CRYtyRc8ttcyOvpRJ+0uIG/rQ21Tlb05j53pXPiiZCuxmOWtcgeh3H3Qp8GxFL/deFdjyZeKn32oZp+Va2nfRlhk1cQhJIUaSeDL0IqrPBoJw+AtliDcJLORtmfwqqhc5pzw//9k=', 'orca', '20240401'),
(1, '620000006', '2', '/9j/4AAQSkZJRgABAQAAAQABAAD/2wBDAA0JCgsKCA0LCgsODg0PEyAVExISEyccHhcgLikxMC4pLSwzOko+MzZGNywtQFdBRkxOUlNSMj5aYVpQYEpRUk//2wBDAQ4ODhMREyYVFSZPNS01T09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT09PT0//wAARCAAQABgDASIAAhEBAxEB/8QAFgABAQEAAAAAAAAAAAAAAAAABgAD/8QAKBAAAgECBAMJAAAAAAAAAAAAAQIEAAMFERIxIUFRBhMUMmGBkaHw/8QAFgEBAQEAAAAAAAAAAAAAAAAABAEF/8QAGhEAAwADAQAAAAAAAAAAAAAAAAESAgMxBP/aAAwDAQACEQMRAD8AbS5CRYtyRc8ttcyOvpRJ+0uIG/rQ21Tlb05j53pXPiiZCuxmOWtcgeh3H3Qp8GxFL/deFdjyZeKn32oZp+Va2nfRlhk1cQhJIUaSeDL0IqrPBoJw+AtliDcJLORtmfwqqhc5pzw//9k=', 'orca', '20240401');
