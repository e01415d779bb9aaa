-- The dictionary's data: the table data_dictionary that the program looks words up in, and a
-- small sample written for this project. The build makes dictionary.idb and index.idb from it.
-- In explan, -t- -a- -s- -d- -tn- -tr- -esa- -es- start the labelled parts of a meaning, and -o-
-- stands for an apostrophe, in vocab too.
create table data_dictionary (
    vocab text collate nocase,
    explan text,
    source text
);
create index data_dictionary_vocab on data_dictionary (vocab);

insert into data_dictionary (vocab, explan, source) values
('a', 'หนึ่ง (คำนำหน้านามเอกพจน์) -t- ต่อ, ละ', 'Lexitron'),
('big', 'ใหญ่ -a- small -s- large', 'Lexitron'),
('book', 'หนังสือ -t- จองล่วงหน้า -tn- เล่ม -esa- I read a book every week.', 'Lexitron'),
('boardwalk', 'ทางเดินไม้ริมทะเล', 'Nontri'),
('cat', 'แมว -tn- ตัว -s- kitten', 'Lexitron'),
('clock', 'นาฬิกา -tn- เรือน -es- o-o-clock', 'Hope'),
('dog', 'สุนัข, หมา -tn- ตัว -a- cat', 'Lexitron'),
('don-o-t', 'อย่า -d- ย่อมาจาก do not', 'Hope'),
('fast', 'เร็ว -a- slow', 'Nontri'),
('good', 'ดี -a- bad', 'Lexitron'),
('happiness', 'ความสุข', 'Lexitron'),
('happy', 'มีความสุข -a- sad -s- glad', 'Lexitron'),
('house', 'บ้าน -tn- หลัง', 'Lexitron'),
('kitten', 'ลูกแมว (young cat)', 'Nontri'),
('kind', 'ใจดี -t- ชนิด, ประเภท -tr- ใช้เป็นคำนามหรือคุณศัพท์', 'Nontri'),
('o-o-clock', 'นาฬิกา (บอกเวลาเต็มชั่วโมง) -esa- It is five o-o-clock.', 'Hope'),
('read', 'อ่าน -esa- read a book', 'Lexitron'),
('run', 'วิ่ง', 'Lexitron'),
('run', 'ดำเนินการ -es- run away, run out', 'Nontri'),
('sad', 'เศร้า -a- happy', 'Lexitron'),
('sidewalk', 'ทางเท้า', 'Hope'),
('walk', 'เดิน -s- stroll -esa- walk to school', 'Lexitron'),
('walker', 'คนเดิน', 'Nontri'),
('walkway', 'ทางเดิน', 'Hope');
