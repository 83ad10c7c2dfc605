-- Sample school 123 for the cm.mdb stand-in: three students, option set 1, results.
INSERT INTO Details VALUES (10, 123, '123'), (90, 123, '1');
INSERT INTO option_bases VALUES (1, 'ABCDEF');
INSERT INTO Option_lines VALUES (276, 'MAT   11C   '), (301, 'GW    12A   ENG   12B   '), (303, 'MAT   12C   '), (326, 'GW    13A   ');
INSERT INTO Cells1 VALUES (1, 1, 'Walker'), (1, 2, 'Aroha'), (2, 1, 'Brown'), (2, 2, 'Liam'), (3, 1, 'Ngata'), (3, 2, 'Mere');
INSERT INTO Cells0 VALUES (1, 16, '12'), (2, 16, '13'), (3, 16, '11');
INSERT INTO Cells5 VALUES (1, 120001, '123456789'), (2, 120001, '987654321'), (3, 120001, '111222333');
INSERT INTO Cells2 VALUES (1, 1, 'GW12A'), (1, 3, 'MAT12C'), (2, 1, 'GW13A'), (3, 1, 'MAT11C');
INSERT INTO Cells9 VALUES (1, '497  04E', 'A'), (1, '2940402E', 'M'), (2, '497  04E', 'E'), (2, '5730104E', 'N'), (3, '9101502E', 'A');
